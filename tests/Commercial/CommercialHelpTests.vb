Imports System.IO
Imports NUnit.Framework

Namespace Commercial
    ''' <summary>The Commercial program's Help and Online items that leave the program (DorraNex.Commercial.Desktop Main, MainForm).</summary>
    <TestFixture()> Public Class CommercialHelpTests

        ''' <summary>
        ''' A manual opened with the registered program (Common.Globals.OpenWithRegisteredApp; Help's
        ''' Owner's Guide takes the same OpenWithShell) reaches xdg-open (a recording one
        ''' here) under Mono instead of failing with "Access denied".
        ''' </summary>
        <Test()> Public Sub TheOwnersGuideIsHandedToXdgOpen()
            Dim Temp As DirectoryInfo = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "ComHelp_" & Guid.NewGuid().ToString("N")))
            Dim Opened As String = Path.Combine(Temp.FullName, "opened")
            Dim Script As String = Path.Combine(Temp.FullName, "xdg-open")
            File.WriteAllText(Script, "#!/bin/sh" & vbLf & "echo ""$1"" > """ & Opened & ".tmp"" && mv """ & Opened & ".tmp"" """ & Opened & """" & vbLf)
            Process.Start("chmod", "+x """ & Script & """").WaitForExit()
            Dim OldPath As String = Environment.GetEnvironmentVariable("PATH")
            Environment.SetEnvironmentVariable("PATH", Temp.FullName & ":" & OldPath)
            Try
                Dim Guide As String = Path.Combine(CommercialStartTests.FindDataFolder(), "IVC4_OwnersGuide.pdf")
                Global.DorraNex.Common.Globals.OpenWithRegisteredApp(Guide)
                For i As Integer = 1 To 100
                    If File.Exists(Opened) Then Exit For
                    Threading.Thread.Sleep(100)
                Next
                Assert.AreEqual(Guide, File.ReadAllText(Opened).Trim())
            Finally
                Environment.SetEnvironmentVariable("PATH", OldPath)
                Temp.Delete(True)
            End Try
        End Sub

    End Class
End Namespace
