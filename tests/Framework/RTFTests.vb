Imports NUnit.Framework
Imports BriroZo.RTF

Namespace Framework
    ''' <summary>Imported libraries (R16) turn text into RTF, the contacts export (R14) turns it back, the report (R10) evens out its fonts.</summary>
    <TestFixture()> Public Class RTFTests
        <Test()> Public Sub TextSurvivesTheTripThroughRTF()
            Using F As New Font("Arial", 10)
                Dim RTF As String = RTFProcessor.ConvertTextToRTF("Roof is sound", F)
                StringAssert.StartsWith("{\rtf", RTF)
                Assert.AreEqual("Roof is sound", RTFProcessor.ConvertRTFToText(RTF).TrimEnd())
            End Using
        End Sub

        <Test()> Public Sub NarrativesAreForcedToTheReportFontSize()
            ' As NarrativesReport does before it prints each narrative (R10).
            Using Small As New Font("Arial", 10), Large As New Font("Arial", 12)
                Dim RTF As String = RTFProcessor.ConvertTextToRTF("Roof is sound", Small)
                RTF = RTFProcessor.ReplaceFontTable(RTF, RTFProcessor.GetFontTableEntry(Large))
                RTF = RTFProcessor.ForceSingleFontSize(RTF, Large.Size)
                StringAssert.StartsWith("{\rtf", RTF)
                StringAssert.Contains("\fs24", RTF)
                StringAssert.DoesNotContain("\fs20", RTF)
                Assert.AreEqual("Roof is sound", RTFProcessor.ConvertRTFToText(RTF).TrimEnd())
            End Using
        End Sub
    End Class
End Namespace
