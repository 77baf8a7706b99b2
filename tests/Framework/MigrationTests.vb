Imports NUnit.Framework
Imports BriroZo.Data.Migrations

Namespace Framework
    ''' <summary>The residential database check upgrades through the migration manifest.</summary>
    <TestFixture()> Public Class MigrationTests

        Private Const Manifest As String = "<migrations>" & _
            "<segment source='1.0.0' target='1.1.0' script='a.sql'/>" & _
            "<segment source='1.1.0' target='1.2.0' script='b.sql'/>" & _
            "<segment source='1.2.0' target='1.3.0' script='c.sql'/></migrations>"

        <SetUp()> Public Sub SetScripts()
            Globals.GetScript = Function(Name As String) "-- " & Name
        End Sub

        <Test()> Public Sub PathFollowsTheSegmentsUpToTheTarget()
            Dim M As New Migration("Data Source=.;Initial Catalog=IVR5;Integrated Security=True", New Version(1, 0, 0), New Version(1, 2, 0), Manifest)
            Assert.AreEqual(2, M.MigrationSteps.Count)
            Assert.AreEqual("-- a.sql", M.MigrationSteps(0).ScriptBody)
            Assert.AreEqual(New Version(1, 2, 0), M.MigrationSteps(1).Target)
            Assert.AreEqual("IVR5", M.ConnectionStringBuilder.InitialCatalog)
        End Sub

        <Test()> Public Sub AGapInTheChainFails()
            Assert.Throws(Of ApplicationException)(Sub() Call New Migration("Data Source=.", New Version(0, 9, 0), New Version(1, 2, 0), Manifest).ToString())
        End Sub

        <Test()> Public Sub OnlyMajorMinorAndBuildCount()
            Assert.IsFalse(Globals.NeedsUpdate(New Version(1, 2, 0, 9), New Version(1, 2, 0, 10)))
            Assert.IsTrue(Globals.NeedsUpdate(New Version(1, 2, 0), New Version(1, 2, 1)))
        End Sub

        <Test()> Public Sub ADatabaseWithNoVersionNeedsTheUpdate()
            Assert.IsTrue(Globals.NeedsUpdate("", New Version(1, 2, 1)))
        End Sub
    End Class
End Namespace
