Imports NUnit.Framework
Imports BriroZo.Spelling.Controls

Namespace Framework
    ''' <summary>Narrative and comment boxes check spelling as you type and offer synonyms on their menu.</summary>
    <TestFixture()> Public Class SpellingTests

        Private Class Box
            Inherits AutoRegisterTextBox
            Public Sub Enter()
                OnGotFocus(EventArgs.Empty)
            End Sub
        End Class

        Private Class RichBox
            Inherits AutoRegisterRichTextBox
            Public Sub Enter()
                OnGotFocus(EventArgs.Empty)
            End Sub
        End Class

        <Test()> Public Sub OnlyTheFocusedBoxIsCheckedAsYouType()
            Dim Checker As BriroZo.Spelling.InlineSpellChecker = BriroZo.Spelling.Globals.MainCombinedSpellChecker.InlineSpellChecker
            Dim First As New Box(), Second As New Box()
            First.Enter()
            Second.Enter()
            Assert.AreEqual(1, Checker.TextComponents.Length)
            Assert.AreSame(Second, Checker.TextComponents(0))
            Second.Dispose()
            Assert.IsNull(Checker.TextComponents)
            First.Dispose()
        End Sub

        <Test()> Public Sub ASynonymReplacesTheSelectedWord()
            Using F As New Form(), B As New Box()
                F.Controls.Add(B)
                F.Show()
                B.Text = "a  big house"
                B.Select(2, 5)
                B.Enter()
                Dim Menu As ContextMenuStrip = DirectCast(B, Keyoti.RapidSpell.AYTTextBox).ContextMenuStripDefault
                Menu.Show(B, Point.Empty)
                Dim Synonyms As ToolStripMenuItem = DirectCast(Menu.Items("toolSynonyms"), ToolStripMenuItem)
                Menu.Close()
                Assert.IsTrue(Synonyms.Enabled, "no synonyms for 'big'")
                Dim Word As String = Synonyms.DropDownItems(0).Text
                Synonyms.DropDownItems(0).PerformClick()
                Assert.AreEqual("a  " & Word & " house", B.Text)
                Assert.AreEqual(Word, B.SelectedText)
                B.Dispose()
            End Using
        End Sub

        <Test()> Public Sub TheCallersMenuItemsStayWhenTheMenuIsRebuilt()
            Using Caller As New ContextMenuStrip(), B As New RichBox()
                Caller.Items.Add(New ToolStripMenuItem("Insert Date", Nothing, Nothing, "toolInsertDate"))
                B.ContextMenuStripDefault = Caller
                B.Enter()
                ' A changed option drops the built menu; the next focus builds it again.
                B.UseSynonyms = True
                B.Enter()
                Dim Menu As ContextMenuStrip = DirectCast(B, Keyoti.RapidSpell.AYTRichTextBox).ContextMenuStripDefault
                Assert.IsNotNull(Menu.Items("toolSynonyms"))
                Assert.IsNotNull(Menu.Items("toolInsertDate"), "the caller's entry is missing from the rebuilt menu")
            End Using
        End Sub

        <Test()> Public Sub SynonymsAreCappedByTheThrottle()
            Dim All As List(Of String) = BriroZo.Spelling.Globals.MainThesaurus.GetSuggestions("big", Nothing)
            Assume.That(All.Count, Iz.GreaterThan(3))
            Assert.AreEqual(All.GetRange(0, 3), BriroZo.Spelling.Globals.MainThesaurus.GetSuggestions("big", 3))
        End Sub
    End Class
End Namespace
