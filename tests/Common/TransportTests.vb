Imports NUnit.Framework
Imports DorraNex.Common.Transport

Namespace Common
    ''' <summary>
    ''' The restore choice for a library whose name is taken: the dialog's answer is what the
    ''' transport classes act on.
    ''' </summary>
    <TestFixture()> Public Class TransportTests

        Private Shared Function Find(Of T As Control)(ByVal Dialog As Form, ByVal Name As String) As T
            Return DirectCast(Dialog.Controls.Find(Name, True)(0), T)
        End Function

        <Test()> Public Sub RestoringUnderANewNameGivesARenameWithTheTrimmedName()
            Using Dialog As New RestoreActionDialogBase(ImportTypeEnum.Library, "Standard")
                Dialog.Show()
                Find(Of RadioButton)(Dialog, "rdbtnRestoreNewName").Checked = True
                Find(Of TextBox)(Dialog, "tbNewName").Text = "  Standard 2 "
                Find(Of Button)(Dialog, "btnContinue").PerformClick()

                With Dialog._importInfo
                    Assert.AreEqual("Standard", .OldName)
                    Assert.AreEqual("Standard 2", .NewName)
                    Assert.AreEqual(ImportTypeEnum.Library, .ImportType)
                    Assert.AreEqual(ImportActionEnum.Rename, .ImportAction)
                End With
            End Using
        End Sub

        <Test()> Public Sub MergingKeepsTheNameAndModifies()
            Using Dialog As New RestoreActionDialogBase(ImportTypeEnum.Inspection, "House")
                Dialog.Show()
                Find(Of RadioButton)(Dialog, "rdbtnMerge").Checked = True
                Find(Of Button)(Dialog, "btnContinue").PerformClick()
                Assert.AreEqual(ImportActionEnum.Modify, Dialog._importInfo.ImportAction)
                Assert.IsNull(Dialog._importInfo.NewName)
            End Using
        End Sub

    End Class
End Namespace
