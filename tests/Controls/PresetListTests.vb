Imports NUnit.Framework
Imports BriroZo.Controls

Namespace BriroZoControlsTests
    ''' <summary>PresetList picks the inspectors, persons present and contact types.</summary>
    <TestFixture()> Public Class PresetListTests

        <Test()> Public Sub EntriesOutsideThePresetsAreKeptAsTheActionSays()
            Using List As New PresetList()
                List.PresetItems = New String() {"Owner", "Agent"}
                List.SelectedItems = New String() {"Agent", "Tenant"}
                Assert.AreEqual(New String() {"Agent", "Tenant"}, List.SelectedItems)

                List.NonPresetAction = PresetList.NonPresetActionEnum.AddToList
                Assert.AreEqual(New String() {"Agent", "Tenant"}, List.SelectedItems)

                List.NonPresetAction = PresetList.NonPresetActionEnum.Ignore
                Assert.AreEqual(New String() {"Agent"}, List.SelectedItems)
            End Using
        End Sub

    End Class
End Namespace
