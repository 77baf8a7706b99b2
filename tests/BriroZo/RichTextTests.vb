Imports NUnit.Framework

Namespace BriroZoFramework
    ''' <summary>Narrative text is reformatted for the reports through BriroZo.RichText (034 BuildingNarrativesReport).</summary>
    <TestFixture()> Public Class RichTextTests
        Private Const Source As String = "{\rtf1\ansi{\fonttbl{\f0 Arial;}}\f0\fs20 Roof leaks at the flashing.\par}"

        <Test()> Public Sub SimpleFormatSetsFontSizeAndAlignmentOfAllText()
            Dim Result As String = BriroZo.RichText.SimpleFormat(Source, "Courier New", 14, TXTextControl.HorizontalAlignment.Center, False)
            StringAssert.Contains("Courier New", Result)
            StringAssert.Contains("\fs28", Result)
            StringAssert.Contains("\qc", Result)
            StringAssert.Contains("Roof leaks at the flashing.", Result)
        End Sub

        <Test()> Public Sub BlankTextGivesAnEmptyResultWhenTrimmed()
            Assert.AreEqual(String.Empty, BriroZo.RichText.SimpleAlign("{\rtf1\ansi   \par}"))
        End Sub
    End Class
End Namespace
