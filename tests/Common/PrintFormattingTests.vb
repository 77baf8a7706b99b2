Imports NUnit.Framework
Imports DorraNex.Common.Printing.Formatting.DAL

Namespace Common
    ''' <summary>Print formats (DorraNex.Common.Printing.Formatting): an item's colour and font rules, and presets saved from the editor.</summary>
    <TestFixture()> Public Class PrintFormattingTests

        Private Shared Function NewItem() As PrintFormattingAccess.PrintFormatObjectsRow
            Dim Formats As New PrintFormattingAccess
            Dim Row As PrintFormattingAccess.PrintFormatObjectsRow = Formats.PrintFormatObjects.NewPrintFormatObjectsRow()
            Row.GroupName = "Report"
            Row.Name = "Title"
            Row.DisplayName = "Title"
            Row.FontName = "Arial"
            Row.FontSize = 10
            Row.FontStyle = 0
            Row.ForeColorString = "Black"
            Formats.PrintFormatObjects.AddPrintFormatObjectsRow(Row)
            Return Row
        End Function

        <Test()> Public Sub ColourAndFontFollowTheirStoredParts()
            Dim Row As PrintFormattingAccess.PrintFormatObjectsRow = NewItem()
            Assert.AreEqual(Color.Black.ToArgb(), Row.ForeColor.ToArgb())
            Row.ForeColorString = "Red"
            Assert.AreEqual(Color.Red.ToArgb(), Row.ForeColor.ToArgb())

            Row.Font = New Font("Arial", 12, FontStyle.Bold)
            Assert.AreEqual(12.0, Row.FontSize, 0.001)
            Assert.AreEqual(CInt(FontStyle.Bold), Row.FontStyle)
            Assert.IsTrue(Row.Font.Bold)
            Assert.AreEqual(12.0F, Row.Font.Size, 0.001F)
        End Sub

        ''' <summary>
        ''' PrintFormatDialog's Save As (print options): a new preset gets the items of the preset
        ''' shown, as they are edited.
        ''' </summary>
        <Test()> Public Sub SaveAsGivesTheNewPresetTheItemsShown()
            Dim Conn As String = If(Environment.GetEnvironmentVariable("IVR5_CONNECTION"), "Data Source=tcp:127.0.0.1,14330;Initial Catalog=IVR5;User ID=sa;Password=x")
            BriroZo.Utils.MySettings.AssignConnectionString = Sub(S) S("MainConnectionString") = Conn
            Dim Presets As PrintFormattingAccess.PrintFormatPresetsCollection = DorraNex.Common.Printing.Formatting.Globals.MainPrintFormatPresetsCollection
            Dim Factory As PrintFormattingAccess.PrintFormatPresetsRow = Presets.DataTable.FindByID(0)
            Using Host As New Form, Editor As New DorraNex.Common.Printing.Formatting.Controls.PrintFormatEditor
                Host.Controls.Add(Editor)
                Host.Show()
                ' Shown again, as the preset list's selection does, the editor holds the item selected.
                Editor.ReadFrom(Factory)
                Editor.ReadFrom(Factory)

                Dim Preset As PrintFormattingAccess.PrintFormatPresetsRow = Presets.CreateNewRow()
                Preset.Name = "Copy " & Guid.NewGuid().ToString("N")
                Presets.Save(Preset)
                Editor.WriteTo(Preset)
                Editor.SaveOptions()

                Dim Copied As PrintFormattingAccess.PrintFormatObjectsDataTable = PrintFormattingAccess.PrintFormatPresetsCollection.GetPrintFormatObjects(Preset.Name)
                Dim Original As PrintFormattingAccess.PrintFormatObjectsDataTable = PrintFormattingAccess.PrintFormatPresetsCollection.GetPrintFormatObjects(Factory.ID)
                Assert.That(Copied.Rows.Count, Iz.GreaterThan(0))
                Assert.AreEqual(Original.Rows.Count, Copied.Rows.Count)
                Dim Item As PrintFormattingAccess.PrintFormatObjectsRow = Original.Rows(Original.Rows.Count - 1)
                Dim Copy As PrintFormattingAccess.PrintFormatObjectsRow = Copied.FindByNameGroupName(Item.Name, Item.GroupName)
                Assert.AreEqual(Item.FontName, Copy.FontName)
                Assert.AreEqual(Item.FontSize, Copy.FontSize)
                Assert.AreEqual(Item.ForeColorString, Copy.ForeColorString)
            End Using
        End Sub

        ''' <summary>
        ''' PrintFormatDialog: an item of one preset edited, then another preset chosen and the
        ''' changes saved at the prompt. The edit goes to the preset it was made in; the preset
        ''' chosen keeps its own items.
        ''' </summary>
        <Test()> Public Sub ChangesSavedOnASwitchOfPresetStayInTheirPreset()
            Dim Conn As String = If(Environment.GetEnvironmentVariable("IVR5_CONNECTION"), "Data Source=tcp:127.0.0.1,14330;Initial Catalog=IVR5;User ID=sa;Password=x")
            BriroZo.Utils.MySettings.AssignConnectionString = Sub(S) S("MainConnectionString") = Conn
            Dim Presets As PrintFormattingAccess.PrintFormatPresetsCollection = DorraNex.Common.Printing.Formatting.Globals.MainPrintFormatPresetsCollection
            Dim Factory As PrintFormattingAccess.PrintFormatPresetsRow = Presets.DataTable.FindByID(0)
            Dim Made As New List(Of PrintFormattingAccess.PrintFormatPresetsRow)
            Using Host As New Form, Editor As New DorraNex.Common.Printing.Formatting.Controls.PrintFormatEditor
                Host.Controls.Add(Editor)
                Host.Show()
                Editor.ReadFrom(Factory)
                For Each Name As String In New String() {"First ", "Second "}
                    Dim Preset As PrintFormattingAccess.PrintFormatPresetsRow = Presets.CreateNewRow()
                    Preset.Name = Name & Guid.NewGuid().ToString("N")
                    Presets.Save(Preset)
                    Editor.WriteTo(Preset)
                    Editor.SaveOptions()
                    Made.Add(Preset)
                Next
            End Using
            Dim Items As PrintFormattingAccess.PrintFormatObjectsDataTable = PrintFormattingAccess.PrintFormatPresetsCollection.GetPrintFormatObjects(Made(1).ID)
            For Each Item As PrintFormattingAccess.PrintFormatObjectsRow In Items.Rows
                Item.Text = "Second's text"
            Next
            Dim Adapter As New DorraNex.Common.Printing.Formatting.DAL.PrintFormattingAccessTableAdapters.PrintFormatObjectsTableAdapter
            Adapter.Update(Items)

            Dim ItemName As String = Nothing, GroupName As String = Nothing
            CommonJobs.Modal.WhenShown(Of DorraNex.Common.Printing.Formatting.Forms.PrintFormatDialog)(Sub(D)
                                                                                                          Dim Shown As TreeNode = CommonJobs.Modal.Find(Of TreeView)(D, "treeGroups").SelectedNode
                                                                                                          ItemName = CStr(Shown.Tag)
                                                                                                          GroupName = CStr(Shown.Parent.Tag)
                                                                                                          CommonJobs.Modal.Find(Of TextBox)(D, "txtText").Text = "First's edit"
                                                                                                          CommonJobs.Modal.WhenShown("MessageBoxForm", Sub(M) M.Controls.OfType(Of Button)().First(Function(B) B.Text.Replace("&", "") = "Yes").PerformClick())
                                                                                                          CommonJobs.Modal.Find(Of ComboBox)(D, "cboPresetName").SelectedValue = Made(1).ID
                                                                                                          CommonJobs.Modal.Find(Of Button)(D, "btnClose").PerformClick()
                                                                                                      End Sub)
            DorraNex.Common.Printing.Formatting.Forms.PrintFormatDialog.Display(Made(0), Nothing)

            Assert.AreEqual("Second's text", PrintFormattingAccess.PrintFormatPresetsCollection.GetPrintFormatObjects(Made(1).ID).FindByNameGroupName(ItemName, GroupName).Text)
            Assert.AreEqual("First's edit", PrintFormattingAccess.PrintFormatPresetsCollection.GetPrintFormatObjects(Made(0).ID).FindByNameGroupName(ItemName, GroupName).Text)
        End Sub

    End Class
End Namespace
