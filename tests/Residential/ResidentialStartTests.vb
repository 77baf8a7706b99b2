Imports System.IO
Imports NUnit.Framework
Imports ResidentialOptions = DorraNex.Residential.Options

Namespace Residential
    ''' <summary>The Residential program's own start pieces (DorraNex.Residential): its options file.</summary>
    <TestFixture()> Public Class ResidentialStartTests

        ''' <summary>
        ''' Globals.InitializeResidential reads Settings\ProgramOptions.xml through
        ''' ProgramOptions.Initialize, the panels change it and MainForm saves it on close.
        ''' </summary>
        <Test()> Public Sub ProgramOptionsAreReadBackAfterSave()
            Dim File As New FileInfo(Path.Combine(Path.GetTempPath(), "ProgramOptions_" & Guid.NewGuid().ToString("N") & ".xml"))
            Try
                ResidentialOptions.ProgramOptions.Initialize(File)
                With Global.DorraNex.Residential.Globals.ProgramOptions
                    Assert.IsTrue(.InspectionList.NewsVisible)
                    .InspectionList.NewsVisible = False
                    .LibraryEditor.NarrativeEditorVisible = False
                    .R4ImportOptions.DefaultRTFFont = New Font("Courier New", 12)
                    .Save()
                End With

                ResidentialOptions.ProgramOptions.Initialize(File)
                With Global.DorraNex.Residential.Globals.ProgramOptions
                    Assert.IsFalse(.InspectionList.NewsVisible)
                    Assert.IsTrue(.InspectionList.CoverImageVisible)
                    Assert.IsFalse(.LibraryEditor.NarrativeEditorVisible)
                    Assert.IsTrue(.InspectionEditor.NarrativeEditorVisible)
                    Assert.AreEqual(12.0F, .R4ImportOptions.DefaultRTFFont.Size)
                    Assert.AreEqual(10.0F, .R3ImportOptions.DefaultRTFFont.Size)
                End With
            Finally
                File.Delete()
            End Try
        End Sub

    End Class
End Namespace
