Imports System.Windows.Forms
Imports NUnit.Framework
Imports BriroZo.Components

Namespace BriroZoFramework
    ''' <summary>
    ''' The editors' OK and Cancel buttons (DorraNex.Common.History, DorraNex.Commercial.Controls, DorraNex.Common) follow DirtyStateManager.IsDirty, and their
    ''' handlers run on IsDirtyChanged.
    ''' </summary>
    <TestFixture()> Public Class DirtyStateManagerTests

        <Test()> Public Sub IsDirtyChangedIsRaisedOnlyWhenTheValueChanges()
            Dim Manager As New DirtyStateManager()
            Dim Raised As New List(Of Boolean)
            AddHandler Manager.IsDirtyChanged, Sub(s, e) Raised.Add(e.IsDirty)

            Manager.IsDirty = True
            Manager.IsDirty = True
            Manager.IsDirty = False
            Manager.IsDirty = False
            Manager.IsDirty = True

            CollectionAssert.AreEqual({True, False, True}, Raised)
        End Sub

        <Test()> Public Sub ButtonsFollowTheDirtyState()
            Dim Manager As New DirtyStateManager()
            Dim OK As New Button(), Cancel As New Button()
            Manager.OKButton = OK
            Manager.CancelButton = Cancel

            Manager.IsDirty = True
            Assert.IsTrue(OK.Enabled)
            Assert.AreEqual("Cancel", Cancel.Text)

            Manager.IsDirty = False
            Assert.IsFalse(OK.Enabled)
            Assert.AreEqual("Close", Cancel.Text)
        End Sub

        <Test()> Public Sub DisablingCleansTheStateAndLaterChangesAreIgnored()
            Dim Manager As New DirtyStateManager()
            Dim Raised As New List(Of Boolean)
            AddHandler Manager.IsDirtyChanged, Sub(s, e) Raised.Add(e.IsDirty)
            Manager.IsDirty = True

            Manager.Enabled = False
            Manager.IsDirty = True

            Assert.IsFalse(Manager.IsDirty)
            CollectionAssert.AreEqual({True, False}, Raised)
        End Sub

        <Test()> Public Sub AManagerMadeForAControlReportsEverySwitchAsClean()
            Dim Manager As New DirtyStateManager(New TextBox())
            Dim Raised As New List(Of Boolean)
            AddHandler Manager.IsDirtyChanged, Sub(s, e) Raised.Add(e.IsDirty)
            Manager.IsDirty = True

            Manager.Enabled = False
            Manager.Enabled = True

            Assert.IsTrue(Manager.IsClean)
            CollectionAssert.AreEqual({True, False, False}, Raised)
        End Sub

    End Class
End Namespace
