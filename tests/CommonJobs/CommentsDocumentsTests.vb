Imports System.Data.SqlClient
Imports NUnit.Framework
Imports DorraNex.Common
Imports DorraNex.Common.DAL.InspectionAccess

Namespace CommonJobs
    ''' <summary>
    ''' An inspection's general comments and documents, edited through DorraNex.Common's list
    ''' controls and dialogs as the inspection editors host them, on the IVR5 database.
    ''' </summary>
    <TestFixture()> Public Class CommentsDocumentsTests

        <OneTimeSetUp()> Public Sub SetUp()
            Modal.UseStandIn()
            Modal.UseDynamicMenus()
        End Sub

        Private Shared Function NewInspection() As Integer
            Dim Name As String = "Comments " & Guid.NewGuid().ToString("N")
            Using Conn As New SqlConnection(Modal.Connection)
                Conn.Open()
                Dim Cmd As New SqlCommand("INSERT INTO [Inspections] ([Name]) VALUES (@Name)", Conn)
                Cmd.Parameters.AddWithValue("@Name", Name)
                Cmd.ExecuteNonQuery()
                Cmd.CommandText = "SELECT [ID] FROM [Inspections] WHERE [Name] = @Name"
                Return CInt(Cmd.ExecuteScalar())
            End Using
        End Function

        ''' <summary>A tool of a SmartList, clicked as the mouse does (the strip's ItemClicked).</summary>
        Private Shared Sub ClickTool(ByVal Owner As Control, ByVal List As String, ByVal Tool As String)
            Dim Strip As ToolStrip = Modal.Find(Of ToolStrip)(Modal.Find(Of Controls.SmartList)(Owner, List), "MainToolStrip")
            GetType(ToolStrip).GetMethod("OnItemClicked", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic) _
                .Invoke(Strip, New Object() {New ToolStripItemClickedEventArgs(Strip.Items(Tool))})
        End Sub

        Private Shared Function Comment(ByVal ID As Integer) As InspectionGeneralCommentsRow
            Return New InspectionGeneralCommentsCollection(ID).DataTable.Rows.Cast(Of InspectionGeneralCommentsRow)().Single()
        End Function

        <Test()> Public Sub AGeneralCommentIsAddedEditedAndDeleted()
            Dim ID As Integer = NewInspection()
            Using Host As New Form, List As New Controls.GeneralCommentsList
                Host.Controls.Add(List)
                Host.Show()
                List.Items = New InspectionGeneralCommentsCollection(ID)

                Modal.WhenShown(Of Forms.GeneralCommentEditDialog)(Sub(D)
                                                                       D.Summary = " Roof is old "
                                                                       Modal.Find(Of Button)(D, "btnSave").PerformClick()
                                                                   End Sub)
                ClickTool(List, "slComments", "toolNew")
                Dim Saved As InspectionGeneralCommentsRow = Comment(ID)
                Assert.AreEqual("Roof is old", Saved.Summary)
                ' With no full text, the summary stands as the comment's text.
                StringAssert.Contains("Roof is old", Saved.FullText)
                Assert.IsTrue(Saved.Selected)

                Modal.WhenShown(Of Forms.GeneralCommentEditDialog)(Sub(D)
                                                                       D.Summary = "Roof is worn"
                                                                       Modal.Find(Of Button)(D, "btnSave").PerformClick()
                                                                   End Sub)
                ClickTool(List, "slComments", "toolEdit")
                Assert.AreEqual("Roof is worn", Comment(ID).Summary)

                Modal.WhenShown(Of Forms.ConfirmDeleteDialog)(Sub(D) Modal.Find(Of Button)(D, "btnDelete").PerformClick())
                ClickTool(List, "slComments", "toolDelete")
                Assert.IsEmpty(New InspectionGeneralCommentsCollection(ID).DataTable.Rows)
            End Using
        End Sub

        ''' <summary>
        ''' The editor's letters: a new document named in NewDocumentDialog is written in the
        ''' document editor and saved with the inspection.
        ''' </summary>
        <Test()> Public Sub ANewLetterIsWrittenAndSaved()
            Dim ID As Integer = NewInspection()
            Dim Letters As New Global.DorraNex.Residential.DAL.InspectionAccess.InspectionDocumentsCollection(Enums.DocumentType.Letters)
            Using Host As New Form, Manager As New Controls.DocumentCollectionManager
                Host.Controls.Add(Manager)
                Manager.Items = Letters
                Host.Show()
                Letters.LoadByID(ID)

                Modal.WhenShown(Of Forms.NewDocumentDialog)(Sub(D)
                                                                Modal.Find(Of Controls.SpellCheckTextBox)(D, "tbName").Text = "Thank You"
                                                                Modal.Find(Of RadioButton)(D, "rbInternal").Checked = True
                                                                Modal.Find(Of Button)(D, "btnOK").PerformClick()
                                                            End Sub)
                ClickTool(Manager, "slMain", "toolNew")
                Assert.AreEqual("Thank You", CStr(Letters.CurrentRow("Name")))

                Modal.Find(Of Controls.EditBox)(Manager, "ebMain").PlainText = "Thank you for choosing us."
                Modal.Find(Of Button)(Manager, "btnSave").PerformClick()
            End Using

            Dim Stored As New Global.DorraNex.Residential.DAL.InspectionAccess.InspectionDocumentsCollection(Enums.DocumentType.Letters)
            Stored.LoadByID(ID)
            Dim Letter As DataRow = Stored.DataTable.Rows.Cast(Of DataRow)().Single()
            Assert.AreEqual("Thank You", Letter("Name"))
            Assert.AreEqual(CInt(Enums.ContentType.RawRTF), CInt(Letter("ContentType_ID")))
            StringAssert.Contains("Thank you for choosing us.", CStr(Letter("Content")))
        End Sub

        ''' <summary>
        ''' An inspection's letters, loaded and then loaded again without the CurrentIDChanged event:
        ''' each load is reported through CollectionLoaded, and a position check after the quiet load
        ''' reports no change.
        ''' </summary>
        <Test()> Public Sub LoadsOfLettersAreReportedAndAQuietLoadStaysQuiet()
            Dim Letters As New Global.DorraNex.Residential.DAL.InspectionAccess.InspectionDocumentsCollection(Enums.DocumentType.Letters)
            Dim Loads As Integer, Changes As Integer
            AddHandler Letters.CollectionLoaded, Sub(S, E) Loads += 1
            AddHandler Letters.CurrentIDChanged, Sub(S, E) Changes += 1
            Letters.LoadByID(NewInspection())
            Assert.AreEqual(1, Loads)
            Assert.AreEqual(1, Changes)

            Letters.LoadByID(NewInspection(), True)
            Letters.CheckIfCurrentIDChanged()
            Assert.AreEqual(2, Loads)
            Assert.AreEqual(1, Changes)
        End Sub

        ''' <summary>
        ''' A letter kept as a file (NewDocumentDialog's existing-file option): a rename saved while
        ''' its file is of a type that can't be kept (notes.doc) is refused, and the letter keeps its
        ''' name and file; a new letter from such a file is kept as that file.
        ''' </summary>
        <Test()> Public Sub ARefusedSaveOfAFileLetterKeepsItsName()
            Dim ID As Integer = NewInspection()
            Dim Letters As New Global.DorraNex.Residential.DAL.InspectionAccess.InspectionDocumentsCollection(Enums.DocumentType.Letters)
            Using Host As New Form, Manager As New Controls.DocumentCollectionManager
                Host.Controls.Add(Manager)
                Manager.Items = Letters
                Host.Show()
                Letters.LoadByID(ID)

                ' New on the letters, with an existing file chosen in NewDocumentDialog.
                Dim AddFileLetter = Sub(Name As String, FileName As String)
                                        Modal.WhenShown(Of Forms.NewDocumentDialog)(Sub(D)
                                                                                        Modal.Find(Of Controls.SpellCheckTextBox)(D, "tbName").Text = Name
                                                                                        Modal.Find(Of RadioButton)(D, "rbExternal").Checked = True
                                                                                        Modal.Find(Of Controls.ExternalFilePicker)(D, "efpMain").Text = FileName
                                                                                        Modal.Find(Of Button)(D, "btnOK").PerformClick()
                                                                                    End Sub)
                                        ClickTool(Manager, "slMain", "toolNew")
                                    End Sub
                AddFileLetter("Report", "/tmp/report.pdf")
                Assert.AreEqual("/tmp/report.pdf", CStr(Letters.CurrentRow("Content")))

                Modal.Find(Of Controls.SpellCheckTextBox)(Manager, "txtTitle").Text = "Renamed"
                Modal.Find(Of Controls.ExternalFilePicker)(Manager, "efpMain").Text = "/tmp/notes.doc"
                Modal.WhenShown("MessageBoxForm", Sub(M) M.Close())
                Modal.Find(Of Button)(Manager, "btnSave").PerformClick()
                Assert.AreEqual("Report", CStr(Letters.CurrentRow("Name")))
                Assert.AreEqual("/tmp/report.pdf", CStr(Letters.CurrentRow("Content")))

                ' A new letter from a file of that type is kept as the file, not its path as the letter's text.
                AddFileLetter("Notes", "/tmp/notes.doc")
                Assert.AreEqual(CInt(Enums.ContentType.UnknownContentType), CInt(Letters.CurrentRow("ContentType_ID")))
                Assert.IsFalse(Modal.Find(Of Controls.EditBox)(Manager, "ebMain").Visible)
                Assert.AreEqual("/tmp/notes.doc", Modal.Find(Of Controls.ExternalFilePicker)(Manager, "efpMain").Text)
            End Using
        End Sub

    End Class
End Namespace
