Imports NUnit.Framework
Imports DorraNex.Common.Controls

Namespace Residential
    ''' <summary>
    ''' The editors' notes boxes (EditBox) and narrative lists (SmartList with a
    ''' NarrativesSmartListView), as the inspection and library editors hold them, under Xvfb.
    ''' </summary>
    <TestFixture()> Public Class EditorNotesTests

        <OneTimeSetUp()> Public Sub SetUp()
            ' The edit boxes need the mouse menus, which the program sets up at its start.
            Dim Menus As String = Nothing
            Try
                BriroZo.DynamicMenus.DynamicMenuData.InitializeDynamicMenus(Function() Menus, Sub(XML As String) Menus = XML)
            Catch ex As Exception
                ' Already set by an earlier fixture in this process.
            End Try
        End Sub

        ''' <summary>
        ''' A dialog opened over the editor (Mono disables its owner form meanwhile) leaves the
        ''' notes in place; disabling the box itself (NarrativeEditor.ReadFrom with no narrative)
        ''' still empties it, also after an edit at the text's end and Bold clicked on a new line.
        ''' </summary>
        <Test()> Public Sub NotesOutliveADialogButNotDisablingTheBox()
            Using Host As New Form, Box As New EditBox With {.Dock = DockStyle.Fill}
                Host.Controls.Add(Box)
                Host.Show()
                Box.RichText = "{\rtf1\ansi Roof notes\par}"
                Using Dlg As New Form
                    AddHandler Dlg.Shown, Sub() Dlg.Close()
                    Dlg.ShowDialog(Host)
                End Using
                Assert.AreEqual("Roof notes", Box.PlainText.Trim())
                ' Backspace takes off the last line; the box emptied then has Mono's RichTextBox
                ' throw on SelectionFont, which the toolbar update reads.
                Dim Rtb As RichTextBox = CType(Box.Controls.Find("rtbMain", True)(0), RichTextBox)
                Rtb.Select(Rtb.TextLength - 1, 1)
                Rtb.SelectedText = ""
                ' Bold on a new line there (Mono threw reading its font) applies to what is typed next.
                Rtb.SelectedText = vbLf
                Dim Strip As ToolStrip = CType(Box.Controls.Find("MainToolStrip", True)(0), ToolStrip)
                GetType(ToolStrip).GetMethod("OnItemClicked", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic) _
                    .Invoke(Strip, New Object() {New ToolStripItemClickedEventArgs(Strip.Items(0))})
                Rtb.SelectedText = "Gate"
                Rtb.Select(Rtb.TextLength - 4, 4)
                Assert.IsTrue(Rtb.SelectionFont.Bold)
                Box.Enabled = False
                Assert.AreEqual(String.Empty, Box.PlainText)
            End Using
        End Sub

        ''' <summary>
        ''' Inspection Notes (an EditBox loaded by InspectionEditor.UpdateUI on the Notes tab
        ''' not shown yet), loaded and saved again, keep their bold line and get no empty line added.
        ''' </summary>
        <Test()> Public Sub NotesLoadedOnAHiddenTabKeepTheirBoldAndLines()
            Using Host As New Form, Tabs As New TabControl With {.Dock = DockStyle.Fill}, Box As New EditBox With {.Dock = DockStyle.Fill}
                Tabs.TabPages.Add("Sections")
                Tabs.TabPages.Add("Notes")
                Tabs.TabPages(1).Controls.Add(Box)
                Host.Controls.Add(Tabs)
                Host.Show()
                Box.RichText = "{\rtf1\ansi \b Gate code\b0\par One\par Two\par Three\par}"
                Box.RichText = Box.RichText
                Tabs.SelectedIndex = 1
                Application.DoEvents()
                Assert.AreEqual("Gate code" & vbLf & "One" & vbLf & "Two" & vbLf & "Three", Box.PlainText)
                Dim Rtb As RichTextBox = CType(Box.Controls.Find("rtbMain", True)(0), RichTextBox)
                Rtb.Select(0, 4)
                Assert.IsTrue(Rtb.SelectionFont.Bold)
            End Using
        End Sub

        ''' <summary>
        ''' The first narrative row, bordered at its top, is tall enough for Mono to draw its
        ''' summary (it drew none at 18 pixels).
        ''' </summary>
        <Test()> Public Sub FirstNarrativeRowHasRoomForItsSummary()
            Using Host As New Form, List As New SmartList With {.Dock = DockStyle.Fill}
                Call New NarrativesSmartListView().InitSmartList(List)
                Host.Controls.Add(List)
                Dim Table As New DataTable
                Table.Columns.Add("Selected", GetType(Boolean))
                Table.Columns.Add("Summary", GetType(String))
                Table.Columns.Add("NarrativeType", GetType(String))
                Table.Rows.Add(False, "Worn shingles", "")
                List.DataGridView.DataSource = Table
                Assert.GreaterOrEqual(List.DataGridView.Rows(0).Height, 19)
            End Using
        End Sub

    End Class
End Namespace
