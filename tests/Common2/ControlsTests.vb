Imports NUnit.Framework
Imports DorraNex.Common.Controls

Namespace Common2
    ''' <summary>
    ''' The Commercial lists' toolbar (025 ActiveBarHelper, as LookupListEditor and
    ''' AnnotatedPictureList use it): the common tools come from the helper's layout and a click
    ''' comes back as ToolClicked.
    ''' </summary>
    <TestFixture(), Apartment(Threading.ApartmentState.STA)> Public Class ControlsTests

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

    End Class
End Namespace
