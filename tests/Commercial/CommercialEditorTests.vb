Imports System.IO
Imports NUnit.Framework
Imports BriroZo.Data
Imports CommercialDataSets = DorraNex.Commercial.DataSets

Namespace Commercial
    ''' <summary>The Commercial editors' item lists (DorraNex.Commercial.Desktop InspectionEditor, LibraryEditor; DorraNex.Commercial.Controls AnnotatedPictureList).</summary>
    <TestFixture()> Public Class CommercialEditorTests

        ''' <summary>
        ''' Every item collection lays the shipped column settings (Settings\DorraNex.Commercial.dsxprops,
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
        ''' A narrative's pictures file, as its picture collection writes it (NarrativePicturesDataSet to
        ''' AnnotatedPictures.order), is what the report reads (DorraNex.Commercial.Printing BuildingReportDataAssembler through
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

        ''' <summary>The libraries of a Libraries folder, as DorraNex.Commercial Globals.MainLibrariesCollection builds them.</summary>
        Friend Shared Function LibrariesIn(ByVal Dir As DirectoryInfo) As Global.DorraNex.Commercial.Objects.LibrariesCollection
            Return CType(Activator.CreateInstance( _
                GetType(Global.DorraNex.Commercial.Objects.LibrariesCollection), Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic, _
                Nothing, New Object() {Dir}, Nothing), Global.DorraNex.Commercial.Objects.LibrariesCollection)
        End Function

        ''' <summary>A library with its own folder, as LibrariesCollection.Add makes it under Libraries.</summary>
        Private Shared Function NewLibrary(ByVal Dir As DirectoryInfo) As Global.DorraNex.Commercial.Objects.Library
            Return LibrariesIn(Dir).Add("Test Library")
        End Function

        ''' <summary>
        ''' A narrative added to a component (DorraNex.Commercial.Controls NarrativeEditor.Save, and the library update of
        ''' DorraNex.Commercial.Desktop InspectionEditor.EnsureExistsInLibrary) is written with its summary, type, text and
        ''' costs; its row has no name of its own, which stopped every add.
        ''' </summary>
        <Test()> Public Sub ANarrativeAddedToAComponentIsSavedWithItsTypeTextAndCosts()
            Dim Temp As DirectoryInfo = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "ComNarr_" & Guid.NewGuid().ToString("N")))
            Try
                Dim Membrane As Global.DorraNex.Commercial.Objects.Component = NewLibrary(Temp).Divisions.Add("Roofs").Sections.Add("Roofing") _
                    .Categories.Add("Covering").Components.Add("Membrane")
                Membrane.Narratives.Add("Seams worn", "Repair", "Seams are worn.", 3.5, 40)

                Dim Saved As New CommercialDataSets.NarrativesDataSet
                Saved.ReadXml(Path.Combine(Membrane.Narratives.Directory.FullName, "Narratives.order"))
                Dim Row As CommercialDataSets.NarrativesDataSet.itemsRow = CType(Saved.Tables(0).Rows(0), CommercialDataSets.NarrativesDataSet.itemsRow)
                Assert.AreEqual("Seams worn", Row.summary)
                Assert.AreEqual("Repair", Row.Narrative_Type)
                Assert.AreEqual("Seams are worn.", Row.full_text)
                Assert.AreEqual(140.0!, Row.units * Row.cost_per_unit)
            Finally
                Temp.Delete(True)
            End Try
        End Sub

        ''' <summary>
        ''' A narrative's picture list (DorraNex.Commercial.Controls AnnotatedPictureList) shown with the
        ''' narrative's pictures, one red picture under each name, handed to Act.
        ''' </summary>
        Private Shared Sub WithPictureList(ByVal Act As Action(Of Global.DorraNex.Commercial.Objects.AnnotatedPicturesCollection, Global.DorraNex.Commercial.Controls.AnnotatedPictureList), ByVal ParamArray Names As String())
            Dim Temp As DirectoryInfo = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "ComPics_" & Guid.NewGuid().ToString("N")))
            ' A picture added reads the program's folders beside the running program.
            Dim Made As List(Of String) = CommercialStartTests.LayOutProgramFolders()
            Try
                ExtendedPropertiesManager.DataFile = New FileInfo(Path.Combine(CommercialStartTests.FindDataFolder(), "Settings/DorraNex.Commercial.dsxprops"))
                Dim Pictures As Global.DorraNex.Commercial.Objects.AnnotatedPicturesCollection = NewLibrary(Temp).Divisions.Add("Roofs").Sections.Add("Roofing") _
                    .Categories.Add("Covering").Components.Add("Membrane").Narratives.Add("Seams worn").AnnotatedPictures
                Using Picture As New System.Drawing.Bitmap(40, 30), Paint As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(Picture)
                    Paint.Clear(System.Drawing.Color.Red)
                    For Each Name As String In Names
                        Pictures.Add(Name, Picture)
                    Next
                End Using
                Using Host As New Form, List As New Global.DorraNex.Commercial.Controls.AnnotatedPictureList
                    Host.Controls.Add(List)
                    Host.Show()
                    List.Items = Pictures
                    Act(Pictures, List)
                End Using
            Finally
                Temp.Delete(True)
                CommercialStartTests.RemoveProgramFolders(Made)
            End Try
        End Sub

        ''' <summary>
        ''' A narrative's picture list left with no current row, as the expanded list (PictureListDialog)
        ''' passes on a list with none or as deleting its last picture leaves it, stays open with no
        ''' picture selected.
        ''' </summary>
        <Test()> Public Sub APictureListLeftWithNoCurrentRowStaysOpen()
            WithPictureList(Sub(Pictures, List)
                                List.SelectedDataRowIndex = -1
                                Assert.IsNull(List.SelectedDataRow)
                                List.SelectedDataRowIndex = 0
                                Pictures.Item(0).Delete()
                                Assert.AreEqual(-1, List.SelectedDataRowIndex)
                            End Sub, "Leak on roof")
        End Sub

        ''' <summary>Whether the control, drawn, shows the red of a picture's thumbnail.</summary>
        Private Shared Function DrawsRed(ByVal Control As Control) As Boolean
            Using Drawn As New System.Drawing.Bitmap(Control.Width, Control.Height)
                Control.DrawToBitmap(Drawn, New System.Drawing.Rectangle(0, 0, Drawn.Width, Drawn.Height))
                For X As Integer = 0 To Drawn.Width - 1 Step 4
                    For Y As Integer = 0 To Drawn.Height - 1 Step 4
                        If Drawn.GetPixel(X, Y).ToArgb() = System.Drawing.Color.Red.ToArgb() Then Return True
                    Next
                Next
            End Using
            Return False
        End Function

        ''' <summary>
        ''' A left click on a picture in a narrative's picture list, as to select or drag it, selects it and
        ''' leaves its cell as it was, reporting no change; the list drawn while a thumbnail's file cannot be
        ''' read (moved away) draws the thumbnails again once the file is back.
        ''' </summary>
        <Test()> Public Sub APictureListIsLeftAsItWasByAClickAndDrawsAgainOnceAFileIsBack()
            WithPictureList(Sub(Pictures, List)
                                List.SelectedDataRowIndex = 1
                                Dim Changed As Boolean = False
                                AddHandler List.ManualDataChanged, Sub(S, E) Changed = True
                                Dim Grid As C1.Win.C1FlexGrid.C1FlexGrid = DirectCast(List.Controls.Find("flexMain", True)(0), C1.Win.C1FlexGrid.C1FlexGrid)
                                ' A click on the first picture, as the window system hands it to the grid.
                                Dim At As New IntPtr(20 << 16 Or 20)
                                Dim WndProc As Reflection.MethodInfo = GetType(C1.Win.C1FlexGrid.C1FlexGrid).GetMethod("WndProc", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
                                WndProc.Invoke(Grid, New Object() {Message.Create(Grid.Handle, BriroZo.Win32.Messages.WM_LBUTTONDOWN, New IntPtr(1), At)})
                                WndProc.Invoke(Grid, New Object() {Message.Create(Grid.Handle, BriroZo.Win32.Messages.WM_LBUTTONUP, IntPtr.Zero, At)})
                                Assert.AreEqual(0, List.SelectedDataRowIndex)
                                Assert.IsNull(Grid(0, 2))
                                Assert.IsFalse(Changed)

                                Dim Thumbnail As String = Pictures.Item(0).ThumbnailFileName
                                File.Move(Thumbnail, Thumbnail & ".away")
                                Try
                                    DrawsRed(Grid)
                                Catch ex As FileNotFoundException
                                End Try
                                File.Move(Thumbnail & ".away", Thumbnail)
                                Assert.IsTrue(DrawsRed(Grid))
                            End Sub, "Leak on roof", "Cracked flashing")
        End Sub

        ''' <summary>
        ''' A narrative moved away (its source deleted, as InspectionMoveCopyDialog does): the next
        ''' one, asked for while the deleted row is still unsaved (as the editor's list asks), reads
        ''' its summary once the move is saved.
        ''' </summary>
        <Test()> Public Sub ANarrativeMovedAwayLeavesTheNextOneReadable()
            Dim Temp As DirectoryInfo = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "ComMove_" & Guid.NewGuid().ToString("N")))
            Try
                ExtendedPropertiesManager.DataFile = New FileInfo(Path.Combine(CommercialStartTests.FindDataFolder(), "Settings/DorraNex.Commercial.dsxprops"))
                Dim Narratives As Global.DorraNex.Commercial.Objects.NarrativesCollection = NewLibrary(Temp).Divisions.Add("Site").Sections.Add("Paving") _
                    .Categories.Add("Parking").Components.Add("Asphalt").Narratives
                Narratives.Add("Paving is cracked", "Repair", "Cracked.", 3.25, 200)
                Narratives.Add("Paving is sound", "", "Sound.", 0, 0)
                GC.Collect() : GC.WaitForPendingFinalizers()
                Dim Moved As Global.DorraNex.Commercial.Objects.Narrative = Narratives.Item(0)
                Moved.DataRow.Delete()
                Try
                    Dim Unused As Object = Narratives.Item(1)
                Catch
                End Try
                Narratives.Save()
                Assert.AreEqual("Paving is sound", Narratives.Item(0).Summary)
            Finally
                Temp.Delete(True)
            End Try
        End Sub

        ''' <summary>
        ''' The Scope tab's box (BriroZo.Controls EnhancedRichTextBox in DorraNex.Common.Controls RichTextEditor), filled while the
        ''' tab is not shown yet, shows the saved bold; a text ending in an empty line, and an empty
        ''' one, load and take typing; Bold clicked on a new line after a bold one (where Mono's
        ''' RichTextBox throws reading SelectionFont) gives plain text in the text's font; clicked on
        ''' a selection of bold and plain text (no one SelectionFont) it leaves the text as it is.
        ''' </summary>
        <Test()> Public Sub TheScopeKeepsItsBoldAndTakesEmptyLines()
            Using Host As New Form, Tabs As New TabControl With {.Dock = DockStyle.Fill}, Scope As New BriroZo.Controls.EnhancedRichTextBox With {.Dock = DockStyle.Fill}
                Tabs.TabPages.Add("Narratives")
                Tabs.TabPages.Add("Scope")
                Tabs.TabPages(1).Controls.Add(Scope)
                Host.Controls.Add(Tabs)
                Host.Show()
                Scope.Rtf = "{\rtf1\ansi Roof \b and\b0  paving\par}"
                Tabs.SelectedIndex = 1
                Application.DoEvents()
                Scope.RichTextBox.Select(5, 3)
                Assert.IsTrue(Scope.RichTextBox.SelectionFont.Bold)
                Scope.RichTextBox.Focus()
                Scope.Rtf = "{\rtf1\ansi Roof\par\par}"
                Scope.Rtf = "{\rtf1\ansi \par}"
                Scope.RichTextBox.SelectedText = "Gutters"
                StringAssert.Contains("Gutters", Scope.Rtf)
                Scope.Rtf = "{\rtf1\ansi{\fonttbl{\f0 Times New Roman;}}\f0\fs24\b Roof\par}"
                Scope.RichTextBox.SelectedText = vbLf
                Dim Strip As ToolStrip = Scope.Controls.OfType(Of ToolStrip)().First()
                GetType(ToolStrip).GetMethod("OnItemClicked", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic) _
                    .Invoke(Strip, New Object() {New ToolStripItemClickedEventArgs(Strip.Items(0))})
                Scope.RichTextBox.SelectedText = "Gutters"
                Scope.RichTextBox.Select(5, 7)
                Assert.IsFalse(Scope.RichTextBox.SelectionFont.Bold, "Bold clicked on the line after the bold one")
                Assert.AreEqual(12, Scope.RichTextBox.SelectionFont.SizeInPoints, "the text's size")
                Scope.Rtf = "{\rtf1\ansi Roof \b and\b0  paving\par}"
                Scope.RichTextBox.Select(0, 8)
                GetType(ToolStrip).GetMethod("OnItemClicked", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic) _
                    .Invoke(Strip, New Object() {New ToolStripItemClickedEventArgs(Strip.Items(0))})
                Scope.RichTextBox.Select(0, 4)
                Assert.IsFalse(Scope.RichTextBox.SelectionFont.Bold, "Bold clicked on a selection of bold and plain text")
            End Using
        End Sub

        ''' <summary>
        ''' Cancel on the Scope tab (DorraNex.Common.Controls RichTextEditor) puts the saved text back and leaves nothing
        ''' unsaved, so leaving the tab asks no question.
        ''' </summary>
        <Test()> Public Sub CancelOnTheScopeLeavesNothingUnsaved()
            Using Host As New Form, Scope As New Global.DorraNex.Common.Controls.RichTextEditor
                Host.Controls.Add(Scope)
                Host.Show()
                Scope.Contents = "{\rtf1\ansi Roof\par}"
                Dim Box As BriroZo.Controls.EnhancedRichTextBox = CType(Scope.Controls.Find("ertbMain", True)(0), BriroZo.Controls.EnhancedRichTextBox)
                Box.RichTextBox.Focus()
                Box.RichTextBox.SelectedText = "Gutters "
                Assert.IsTrue(Scope.DirtyManager.IsDirty)
                CType(Scope.Controls.Find("btnCancel", True)(0), Button).PerformClick()
                Assert.IsFalse(Scope.DirtyManager.IsDirty)
                Assert.IsFalse(Scope.Controls.Find("btnSave", True)(0).Enabled)
            End Using
        End Sub

        ''' <summary>
        ''' Leaving the Scope tab (DorraNex.Common.Controls RichTextEditor) with edits asks to save them; answered Yes,
        ''' the text is handed on to be saved and nothing is left unsaved, so the next leave asks
        ''' no question.
        ''' </summary>
        <Test()> Public Sub YesOnLeavingTheScopeLeavesNothingUnsaved()
            Using Host As New Form, Scope As New Global.DorraNex.Common.Controls.RichTextEditor
                Host.Controls.Add(Scope)
                Host.Show()
                Scope.Contents = "{\rtf1\ansi Roof\par}"
                Dim Saved As String = Nothing
                AddHandler Scope.AfterSave, Sub(ByRef Sender As Object, ByRef e As EventArgs) Saved = Scope.Contents
                Dim Box As BriroZo.Controls.EnhancedRichTextBox = CType(Scope.Controls.Find("ertbMain", True)(0), BriroZo.Controls.EnhancedRichTextBox)
                Box.RichTextBox.Focus()
                Box.RichTextBox.SelectedText = "Gutters "
                CommonJobs.Modal.WhenShown("MessageBoxForm", Sub(M) M.Controls.OfType(Of Button)().First(Function(B) B.Text.Replace("&", "") = "Yes").PerformClick())
                Host.ValidateChildren()
                StringAssert.Contains("Gutters", Saved)
                Assert.IsFalse(Scope.DirtyManager.IsDirty)
                Assert.IsFalse(Scope.Controls.Find("btnSave", True)(0).Enabled)
            End Using
        End Sub

        ''' <summary>
        ''' The User Forms and Contracts tabs (DorraNex.Common.Controls RichTextItemsManager) save a form's name and
        ''' text; saving the name reloads the list, which must not put the stored text back first,
        ''' and a text loaded and saved again gets no empty line added.
        ''' </summary>
        <Test()> Public Sub AUserFormKeepsTheTextSavedWithItsName()
            Dim Temp As DirectoryInfo = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "ComForms_" & Guid.NewGuid().ToString("N")))
            Try
                Dim Forms As Global.DorraNex.Commercial.Objects.UserFormsCollection = NewLibrary(Temp).Forms
                Dim Agreement As Global.DorraNex.Commercial.Objects.UserForm = Forms.Add("Agreement")
                Using Host As New Form, Manager As New Global.DorraNex.Common.Controls.RichTextItemsManager
                    Host.Controls.Add(Manager)
                    Host.Show()
                    Manager.Items = Forms
                    CType(Manager.Controls.Find("tbName", True)(0), TextBox).Text = "Service Agreement"
                    Manager.Controls.Find("ertbContent", True)(0).Text = "Terms of service"
                    CType(Manager.Controls.Find("btnSave", True)(0), Button).PerformClick()
                    Assert.AreEqual("Service Agreement", Agreement.Name)
                    StringAssert.Contains("Terms of service", Agreement.Content)
                    ' Saved again after the reload, the text gets no paragraph added.
                    Dim Paragraphs As Integer = Split(Agreement.Content, "\par").Length
                    CType(Manager.Controls.Find("tbName", True)(0), TextBox).Text = "Agreement"
                    CType(Manager.Controls.Find("btnSave", True)(0), Button).PerformClick()
                    Assert.LessOrEqual(Split(Agreement.Content, "\par").Length, Paragraphs)
                End Using
            Finally
                Temp.Delete(True)
            End Try
        End Sub

        ''' <summary>
        ''' Add on the editor's building list (DorraNex.Common SmartList) with a building selected asks for the
        ''' new one just below it: the building named in the prompt goes there, not to the top.
        ''' </summary>
        <Test()> Public Sub ABuildingAddedBelowTheSelectedOneStaysThere()
            Dim Temp As DirectoryInfo = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "ComBuilding_" & Guid.NewGuid().ToString("N")))
            ' The inspection reads its schemas from the program's folders beside the running program.
            Dim Made As List(Of String) = CommercialStartTests.LayOutProgramFolders()
            Try
                ExtendedPropertiesManager.DataFile = New FileInfo(Path.Combine(CommercialStartTests.FindDataFolder(), "Settings/DorraNex.Commercial.dsxprops"))
                ' The building's info dialog fills its lists from the lookups in the database.
                CommonJobs.Modal.UseStandIn()
                Dim Inspections As Global.DorraNex.Commercial.Objects.InspectionsCollection = CType(Activator.CreateInstance( _
                    GetType(Global.DorraNex.Commercial.Objects.InspectionsCollection), Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic, _
                    Nothing, New Object() {Temp}, Nothing), Global.DorraNex.Commercial.Objects.InspectionsCollection)
                Dim Inspection As Global.DorraNex.Commercial.Objects.Inspection = Inspections.Add("Riverside Center", "")
                Dim North As Global.DorraNex.Commercial.Objects.Building = Inspection.Buildings.Add("North Tower")
                Inspection.Buildings.Add("South Tower")

                Using Host As New Global.DorraNex.Panels.PanelManagerForm, Editor As New Global.DorraNex.Commercial.Desktop.InspectionEditor(Inspection)
                    Host.Controls.Add(Editor)
                    Host.Show()
                    Dim Buildings As Global.DorraNex.Common.Controls.SmartList = CommonJobs.Modal.Find(Of Global.DorraNex.Common.Controls.SmartList)(Editor, "slBuildings")
                    Buildings.SelectedItem = North
                    ' The name prompt (Visual Basic's InputBox, a plain form under Mono), then the new building's info dialog, cancelled.
                    CommonJobs.Modal.WhenShown(Function(F) F.GetType() Is GetType(Form) AndAlso F.Controls.OfType(Of TextBox)().Any(), _
                        Sub(F)
                            CommonJobs.Modal.WhenShown(Of Global.DorraNex.Commercial.Desktop.Forms.BuildingInfoDialog)(Sub(D) D.DialogResult = DialogResult.Cancel)
                            F.Controls.OfType(Of TextBox)().First().Text = "Annex"
                            F.AcceptButton.PerformClick()
                        End Sub)
                    Buildings.RequestAdd()
                End Using
                Dim Names As String() = Inspection.Buildings.DataTable.Rows.Cast(Of DataRow)().Select(Function(R) CStr(R("Name"))).ToArray()
                CollectionAssert.AreEqual({"North Tower", "Annex", "South Tower"}, Names)
            Finally
                Temp.Delete(True)
                CommercialStartTests.RemoveProgramFolders(Made)
            End Try
        End Sub

        ''' <summary>
        ''' With no form in the list (a library without user forms), the User Forms tab's name and
        ''' text boxes take no typing, as when no form is chosen: there is no form to save them to.
        ''' </summary>
        <Test()> Public Sub NoUserFormIsTypedInBeforeOneIsThere()
            Dim Temp As DirectoryInfo = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "ComForms_" & Guid.NewGuid().ToString("N")))
            Try
                Using Host As New Form, Manager As New Global.DorraNex.Common.Controls.RichTextItemsManager
                    Host.Controls.Add(Manager)
                    Host.Show()
                    Manager.Items = NewLibrary(Temp).Forms
                    Assert.IsFalse(Manager.Controls.Find("tbName", True)(0).Enabled, "the name box")
                    Assert.IsFalse(Manager.Controls.Find("ertbContent", True)(0).Enabled, "the text box")
                End Using
            Finally
                Temp.Delete(True)
            End Try
        End Sub

        ''' <summary>
        ''' A cost deleted on the Probable Costs tab (DorraNex.Common.Controls ProbableCostsManager.DeleteRow) is still met
        ''' among the list's table rows (deleted, or detached as a row the file load left added) while
        ''' the grid refreshes; the grand total, worked out again then, leaves it out and counts the rest.
        ''' </summary>
        <Test()> Public Sub ADeletedCostLeavesTheGrandTotal()
            Dim Temp As DirectoryInfo = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "ComCosts_" & Guid.NewGuid().ToString("N")))
            Try
                Dim Costs As New Global.DorraNex.Common.DataSets.ProbableCostsDataSetEx()
                Costs.DataFile = New FileInfo(Path.Combine(Temp.FullName, "ProbableCosts.xml"))
                Costs.ProbableCosts.AddProbableCostsRow("Immediate Cost", "Roof repair", 2.0F, 100.0F, 0)
                Costs.ProbableCosts.AddProbableCostsRow("Immediate Cost", "Gutters", 1.0F, 50.0F, 0)
                Costs.Save()
                Using Host As New Form, List As New Global.DorraNex.Common.Controls.ProbableCostsList
                    Host.Controls.Add(List)
                    Host.Show()
                    List.DataFile = Costs.DataFile
                    Assert.AreEqual(250.0F, List.GrandTotal)
                    List.ProbableCosts.Select("[Description] = 'Roof repair'")(0).Delete()
                    Assert.AreEqual(50.0F, List.GrandTotal)
                End Using
            Finally
                Temp.Delete(True)
            End Try
        End Sub

    End Class
End Namespace
