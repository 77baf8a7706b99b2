Imports NUnit.Framework
Imports DorraNex.Common.Controls

Namespace Common
    ''' <summary>
    ''' The Commercial lists' toolbar (DorraNex.Common.Controls ActiveBarHelper, as LookupListEditor and
    ''' AnnotatedPictureList use it): the common tools come from the helper's layout and a click
    ''' comes back as ToolClicked.
    ''' </summary>
    <TestFixture()> Public Class ControlsTests

        Private Shared Function FindTool(ByVal Parent As Control, ByVal Name As String) As ToolStripItem
            For Each Child As Control In Parent.Controls
                Dim Strip As ToolStrip = TryCast(Child, ToolStrip)
                If Strip IsNot Nothing AndAlso Strip.Items.ContainsKey(Name) Then Return Strip.Items(Name)
                Dim Found As ToolStripItem = FindTool(Child, Name)
                If Found IsNot Nothing Then Return Found
            Next
            Return Nothing
        End Function

        <Test()> Public Sub ACommonToolClickIsRaisedAsToolClicked()
            Using Host As New Form, Bar As New AxActiveBarLibrary.AxActiveBar
                Dim Panel As New Panel
                Panel.Dock = DockStyle.Fill
                Host.Controls.Add(Panel)
                Host.Controls.Add(Bar)
                Host.Show()
                Dim Helper As New ActiveBarHelper(Bar, Panel)
                Helper.AddCommonTools("toolAdd", "toolMoveCopy", "toolExpand")
                Dim Clicked As String = Nothing
                AddHandler Helper.ToolClicked, Sub(S, E) Clicked = E.Tool.Name

                Dim Tool As ToolStripItem = FindTool(Panel, "toolMoveCopy")
                Assert.IsNotNull(Tool)
                Assert.AreEqual("Move/Copy", Tool.Text)
                Tool.PerformClick()
                Application.DoEvents()
                Assert.AreEqual("toolMoveCopy", Clicked)
            End Using
        End Sub

        ''' <summary>
        ''' The button of a lookup combo (DorraNex.Common LookupCombo) on a file-based list, as the Commercial
        ''' lookups are, opens DorraNex.Common.Controls' list editor, and the item chosen there lands in the combo.
        ''' </summary>
        <Test()> Public Sub TheButtonOfAFileListComboOpensTheListEditor()
            Dim FileName As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".lookup")
            Try
                ' The dialog keeps its size (BriroZo WindowStateManager), as the program does in its settings folder.
                BriroZo.Utils.UI.Forms.WindowStateManager.DataFile = New IO.FileInfo(FileName & ".windowstates")
                Dim List As DorraNex.Common.Objects.LookupList = DorraNex.Common.Objects.LookupList.GetInstance(FileName, "Narrative Types")
                List.Add("Repair")
                List.Add("Information")
                Using Host As New Form, Combo As New LookupCombo
                    Host.Controls.Add(Combo)
                    Combo.LookupList = List
                    Host.Show()
                    CommonJobs.Modal.WhenShown(Of LookupListEditorDialog)(Sub(D)
                                                                              D.SelectedItem = "Information"
                                                                              CommonJobs.Modal.Find(Of Button)(D, "btnDone").PerformClick()
                                                                          End Sub)
                    Dim ComboButton As Control = CommonJobs.Modal.Find(Of Control)(Combo, "cbtnMain")
                    GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(ComboButton, New Object() {EventArgs.Empty})
                    Assert.AreEqual("Information", Combo.Text)
                End Using
            Finally
                IO.File.Delete(FileName)
                IO.File.Delete(FileName & ".windowstates")
            End Try
        End Sub

        ''' <summary>
        ''' A new picture's AnnotationEditDialog (DorraNex.Common) loads the picture file named in the
        ''' row's caption, fitted to 800 by 800, and Save stores it under the file's name.
        ''' </summary>
        <Test()> Public Sub ANewPictureIsLoadedFromTheFileInItsCaption()
            Dim FileName As String = IO.Path.Combine(IO.Path.GetTempPath(), "Porch " & Guid.NewGuid().ToString("N") & ".png")
            Try
                Using Picture As New Bitmap(40, 20)
                    Picture.Save(FileName, Imaging.ImageFormat.Png)
                End Using
                Dim Table As New DataTable
                Table.Columns.Add("Caption", GetType(String))
                For Each Column As String In New String() {"OriginalImageData", "ThumbnailData", "AnnotationData", "CompositeImageData"}
                    Table.Columns.Add(Column, GetType(Byte()))
                Next
                Dim Row As DataRow = Table.Rows.Add(FileName)

                CommonJobs.Modal.WhenShown(Of Global.DorraNex.Common.Forms.AnnotationEditDialog)(Sub(D) CommonJobs.Modal.Find(Of Button)(D, "btnSave").PerformClick())
                Assert.AreEqual(DialogResult.OK, Global.DorraNex.Common.Forms.AnnotationEditDialog.Display(Row, BriroZo.Enums.EditModeEnum.AddNew))
                Assert.AreEqual(IO.Path.GetFileNameWithoutExtension(FileName), Row("Caption"))
                Using Stored As Image = BriroZo.Utils.GDI.CreateImageFromByteArray(CType(Row("OriginalImageData"), Byte()))
                    Assert.AreEqual(New Size(800, 400), Stored.Size)
                End Using
            Finally
                IO.File.Delete(FileName)
            End Try
        End Sub

    End Class
End Namespace
