Imports NUnit.Framework
Imports System.IO
Imports BriroZo.RTF

Namespace Framework
    ''' <summary>Imported libraries turn text into RTF, the contacts export turns it back, the report evens out its fonts.</summary>
    <TestFixture()> Public Class RTFTests
        Private Class PasteBox
            Inherits ExtendedRichTextBox
            Public Sub PasteMessage()
                Dim M As Message = Message.Create(Handle, 770, IntPtr.Zero, IntPtr.Zero) ' WM_PASTE
                WndProc(M)
            End Sub
        End Class

        <Test()> Public Sub TextSurvivesTheTripThroughRTF()
            Using F As New Font("Arial", 10)
                Dim RTF As String = RTFProcessor.ConvertTextToRTF("Roof is sound", F)
                StringAssert.StartsWith("{\rtf", RTF)
                Assert.AreEqual("Roof is sound", RTFProcessor.ConvertRTFToText(RTF).TrimEnd())
            End Using
        End Sub

        <Test()> Public Sub NarrativesAreForcedToTheReportFontSize()
            ' As NarrativesReport does before it prints each narrative.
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

        <Test()> Public Sub APasteWithAnEmptyClipboardDoesNotStopLaterPastes()
            Using F As New Form(), Box As New PasteBox()
                F.Controls.Add(Box)
                F.Show()
                Clipboard.Clear()
                Box.PasteMessage()
                Using Source As New RichTextBox()
                    Source.Text = "Roof leaks"
                    Clipboard.SetData(DataFormats.Rtf, Source.Rtf)
                End Using
                Box.PasteMessage()
                Assert.AreEqual("Roof leaks", Box.Text.TrimEnd())
            End Using
        End Sub

        <Test()> Public Sub PastedObjectsAndPicturesGoAndTheTextAroundThemStays()
            ' Two objects with text between them, and a picture holding nested groups.
            Assert.AreEqual("{\rtf1\ansi Before Between After\par}", RTFProcessor.RemoveImages("{\rtf1\ansi Before {\object\objemb{\*\objdata 0102}{\result{\pict 0a0b}}}Between {\object\objemb{\*\objdata 0304}{\result{\pict 0c0d}}}After\par}"))
            Assert.AreEqual("{\rtf1\ansi Roof leaks\par}", RTFProcessor.RemoveImages("{\rtf1\ansi Roof {\pict{\*\picprop{\sp{\sn wzName}{\sv Picture 1}}}\pngblip 89504e47}leaks\par}"))
        End Sub

        ''' <summary>
        ''' The library imports turn each text into RTF on their BackgroundWorker while the UI thread
        ''' repaints the progress dialog's AutoEllipsis labels. Run in a Mono process of its own, whose
        ''' error output tells whether the native heap broke (GLib warnings) and which must not crash.
        ''' </summary>
        <Test()> Public Sub TextIsTurnedIntoRTFOnTheImportWorkerWhileTheProgressDialogRepaints()
            Const Program As String = "using System; using System.Drawing; using System.Windows.Forms; using System.ComponentModel;" &
                "class Import { [STAThread] static void Main() { string Rtf = null;" &
                " var Dialog = new Form(); var Label = new Label { AutoEllipsis = true }; Dialog.Controls.Add(Label);" &
                " var Worker = new BackgroundWorker { WorkerReportsProgress = true };" &
                " Worker.DoWork += (s, e) => { var F = new Font(""Arial"", 10); for (int i = 0; i < 2000; i++) { Rtf = BriroZo.RTF.RTFProcessor.ConvertTextToRTF(""Line one "" + i + ""\r\nLine two"", F); Worker.ReportProgress(0, i); } };" &
                " Worker.ProgressChanged += (s, e) => { Label.Text = ""A long narrative summary "" + e.UserState; Dialog.Refresh(); };" &
                " Worker.RunWorkerCompleted += (s, e) => Dialog.Close(); Dialog.Shown += (s, e) => Worker.RunWorkerAsync();" &
                " Application.Run(Dialog); Console.Write(BriroZo.RTF.RTFProcessor.ConvertRTFToText(Rtf)); } }"
            Dim Exe As String = Path.Combine(Path.GetTempPath(), "Import_" & Guid.NewGuid().ToString("N") & ".exe")
            Dim Compiled As CodeDom.Compiler.CompilerResults = New Microsoft.CSharp.CSharpCodeProvider().CompileAssemblyFromSource(New CodeDom.Compiler.CompilerParameters({"System.dll", "System.Drawing.dll", "System.Windows.Forms.dll", GetType(RTFProcessor).Assembly.Location}, Exe) With {.GenerateExecutable = True}, Program)
            Assert.IsFalse(Compiled.Errors.HasErrors)
            Dim Start As New ProcessStartInfo("mono", """" & Exe & """") With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True}
            Start.EnvironmentVariables("MONO_PATH") = Path.GetDirectoryName(GetType(RTFProcessor).Assembly.Location)
            Using Child As Process = Process.Start(Start)
                Dim Errors As Threading.Tasks.Task(Of String) = Child.StandardError.ReadToEndAsync()
                Dim Text As String = Child.StandardOutput.ReadToEnd()
                Child.WaitForExit()
                File.Delete(Exe)
                StringAssert.DoesNotContain("GLib", Errors.Result)
                Assert.AreEqual(0, Child.ExitCode)
                Assert.AreEqual("Line one 1999" & vbLf & "Line two", Text.TrimEnd())
            End Using
        End Sub
    End Class
End Namespace
