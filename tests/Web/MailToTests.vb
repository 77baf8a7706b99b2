Imports NUnit.Framework

Namespace Web
    ''' <summary>Support e-mail is opened through BriroZo.Web.Uri.MailTo.</summary>
    <TestFixture()> Public Class MailToTests
        <Test()> Public Sub LeavesOutBlankPartsAndEscapesTheOthers()
            Dim Link As String = BriroZo.Web.Uri.MailTo("support@example.com", "  ", Nothing, "Need help", "a&b c")
            Assert.AreEqual("mailto:support@example.com?subject=Need%20help&body=a%26b%20c", Link)
        End Sub

        <Test()> Public Sub HasNoQueryWithoutParts()
            Assert.AreEqual("mailto:support@example.com", BriroZo.Web.Uri.MailTo("support@example.com", Nothing))
        End Sub
    End Class
End Namespace
