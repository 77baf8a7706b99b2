Imports System.Windows.Forms
Imports NUnit.Framework
Imports BriroZo.Forms

Namespace BriroZoFramework
    ''' <summary>
    ''' Cancel on InputBoxEx leaves DorraNex.Residential.Desktop's inspection status unchanged (Nothing) and ends DorraNex.Commercial.Desktop's comment
    ''' edit through the exception that its caller catches (ThrowOnCancel).
    ''' </summary>
    <TestFixture()> Public Class InputBoxExTests

        <Test()> Public Sub CancelGivesNothingOrThrowsWhenAsked()
            Using T As New Timer With {.Interval = 100}
                AddHandler T.Tick, Sub()
                                       For Each F As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                           If TypeOf F Is InputBoxEx Then F.DialogResult = DialogResult.Cancel
                                       Next
                                   End Sub
                T.Start()
                Assert.IsNull(InputBoxEx.Display("Status", "Enter the status:", "Open"))
                Assert.Throws(Of Exception)(Sub() InputBoxEx.Display("Comment", "Enter the comment:", "x", True))
            End Using
        End Sub

    End Class
End Namespace
