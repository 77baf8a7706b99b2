Imports NUnit.Framework

Namespace BriroZoFramework
    ''' <summary>Narrative text is reformatted for the reports through BriroZo.RichText (DorraNex.Commercial.Printing BuildingNarrativesReport).</summary>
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

        ''' <summary>The shared worker is free again after blank text, so a narrative on another thread is formatted.</summary>
        <Test()> Public Sub BlankTextLeavesTheWorkerFreeForAnotherThread()
            Assert.AreEqual(String.Empty, BriroZo.RichText.SimpleAlign("{\rtf1\ansi   \par}"))
            Dim Result As String = Nothing
            Dim Other As New Threading.Thread(Sub() Result = BriroZo.RichText.SimpleFormat(Source, "Courier New", 14, TXTextControl.HorizontalAlignment.Center, False))
            Other.IsBackground = True
            Other.Start()
            Assert.IsTrue(Other.Join(60000), "The other thread still waits for the worker.")
            StringAssert.Contains("Roof leaks at the flashing.", Result)
        End Sub
    End Class
End Namespace
