Imports NUnit.Framework
Imports DorraNex.Common.Printing.Formatting.DAL

Namespace Common2
    ''' <summary>Rules of a print format item (036): its colour and font are kept in their stored parts.</summary>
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

    End Class
End Namespace
