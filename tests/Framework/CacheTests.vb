Imports System.IO
Imports System.Threading
Imports NUnit.Framework
Imports BriroZo.Caching

Namespace Framework
    ''' <summary>The cached web panels fetch their pages through DirectoryCacheManager.</summary>
    <TestFixture()> Public Class CacheTests

        Private Root As String

        <SetUp()> Public Sub MakeFolders()
            Root = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))
            Directory.CreateDirectory(Path.Combine(Root, "remote"))
            Directory.CreateDirectory(Path.Combine(Root, "cache"))
        End Sub

        <TearDown()> Public Sub RemoveFolders()
            Directory.Delete(Root, True)
        End Sub

        Private Sub Download(ByVal ListText As String)
            File.WriteAllText(Path.Combine(Root, "remote", "list.txt"), ListText)
            Dim Done As New ManualResetEvent(False)
            Dim Manager As New DirectoryCacheManager()
            AddHandler Manager.DownloadCompleted, Sub(s, e) Done.Set()
            Manager.Download(New Uri(Path.Combine(Root, "remote", "list.txt")), New Uri(Path.Combine(Root, "cache") & Path.DirectorySeparatorChar))
            Assert.IsTrue(Done.WaitOne(20000), "DownloadCompleted was not raised")
        End Sub

        <Test()> Public Sub ListedFilesReplaceTheCachedOnes()
            File.WriteAllText(Path.Combine(Root, "remote", "news.htm"), "new news")
            File.WriteAllText(Path.Combine(Root, "remote", "map.htm"), "map")
            File.WriteAllText(Path.Combine(Root, "cache", "news.htm"), "old news")

            Download("news.htm" & vbCrLf & "map.htm" & vbCrLf)

            Assert.AreEqual("new news", File.ReadAllText(Path.Combine(Root, "cache", "news.htm")))
            Assert.AreEqual("map", File.ReadAllText(Path.Combine(Root, "cache", "map.htm")))
        End Sub

        <Test()> Public Sub AFailedFileLeavesTheCacheAsItWas()
            File.WriteAllText(Path.Combine(Root, "remote", "news.htm"), "new news")
            File.WriteAllText(Path.Combine(Root, "cache", "news.htm"), "old news")

            Download("news.htm" & vbCrLf & "missing.htm" & vbCrLf)

            Assert.AreEqual("old news", File.ReadAllText(Path.Combine(Root, "cache", "news.htm")))
        End Sub
    End Class
End Namespace
