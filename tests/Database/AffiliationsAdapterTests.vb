Imports NUnit.Framework
Imports DorraNex.Common.DAL
Imports DorraNex.Common.DAL.AffiliationsAccessTableAdapters

Namespace Database
    ''' <summary>
    ''' Company info's affiliations through DorraNex.Common's own AffiliationsTableAdapter and Mono's SqlClient,
    ''' against the SQL Server stand-in (IVR5_CONNECTION, or the stand-in's default port).
    ''' </summary>
    <TestFixture()> Public Class AffiliationsAdapterTests

        <OneTimeSetUp()> Public Sub UseStandIn()
            Dim Conn As String = If(Environment.GetEnvironmentVariable("IVR5_CONNECTION"), "Data Source=tcp:127.0.0.1,14330;Initial Catalog=IVR5;User ID=sa;Password=x")
            BriroZo.Utils.MySettings.AssignConnectionString = Sub(S) S("MainConnectionString") = Conn
        End Sub

        <Test()> Public Sub AffiliationIsInsertedReadUpdatedAndDeleted()
            Dim Adapter As New AffiliationsTableAdapter()
            Dim Caption As String = "ASHI " & Guid.NewGuid().ToString("N").Substring(0, 8)
            Assert.AreEqual(1, Adapter.Insert(Caption, 5, New Byte() {1, 2, 3}, New Byte() {4}, True, Nothing))

            Dim Row As AffiliationsAccess.AffiliationsRow = Adapter.GetSelected().Rows.Cast(Of AffiliationsAccess.AffiliationsRow)().Single(Function(R) R.Caption = Caption)
            CollectionAssert.AreEqual(New Byte() {1, 2, 3}, Row.ImageData)

            Row.Selected = False
            Assert.AreEqual(1, Adapter.Update(Row))
            Assert.IsFalse(Adapter.GetSelected().Rows.Cast(Of AffiliationsAccess.AffiliationsRow)().Any(Function(R) R.Caption = Caption))

            Assert.AreEqual(1, Adapter.Delete(Row.ID, Caption, 5, False))
            Assert.IsFalse(Adapter.GetData().Rows.Cast(Of AffiliationsAccess.AffiliationsRow)().Any(Function(R) R.Caption = Caption))
        End Sub

        ''' <summary>
        ''' Two pictures imported at once both stay. With the newest row deleted, the database's next
        ''' ID is the one the second new row takes in memory, as ID 1 is in an empty list.
        ''' </summary>
        <Test()> Public Sub TwoImportedPicturesAreBothSaved()
            Dim Adapter As New AffiliationsTableAdapter()
            Dim Tag As String = Guid.NewGuid().ToString("N")
            Adapter.Insert(Tag & " kept", 0, New Byte() {1}, New Byte() {1}, False, Nothing)
            Adapter.Insert(Tag & " deleted", 0, New Byte() {1}, New Byte() {1}, False, Nothing)
            Dim Deleted As AffiliationsAccess.AffiliationsRow = Adapter.GetData().Rows.Cast(Of AffiliationsAccess.AffiliationsRow)().Single(Function(R) R.Caption = Tag & " deleted")
            Adapter.Delete(Deleted.ID, Deleted.Caption, Deleted.Sort, Deleted.Selected)

            Dim Files As String() = {IO.Path.Combine(IO.Path.GetTempPath(), Tag & " a.jpg"), IO.Path.Combine(IO.Path.GetTempPath(), Tag & " b.jpg")}
            WritePictures(Files)
            Try
                Call New AffiliationsAccess.AffiliationsCollection().ImportPictures(Files)
                Dim Captions As String() = Adapter.GetData().Rows.Cast(Of AffiliationsAccess.AffiliationsRow)().Select(Function(R) R.Caption).Where(Function(C) C.StartsWith(Tag)).OrderBy(Function(C) C).ToArray()
                Assert.AreEqual(New String() {Tag & " a", Tag & " b", Tag & " kept"}, Captions)
            Finally
                Array.ForEach(Files, AddressOf IO.File.Delete)
                ' The company info dialog shows every affiliation's thumbnail.
                For Each R As AffiliationsAccess.AffiliationsRow In Adapter.GetData().Rows.Cast(Of AffiliationsAccess.AffiliationsRow)().Where(Function(Row) Row.Caption.StartsWith(Tag)).ToArray()
                    Adapter.Delete(R.ID, R.Caption, R.Sort, R.Selected)
                Next
            End Try
        End Sub

        ''' <summary>
        ''' A picture imported after the list's tick (company info's thumbnails) saves too, and the tick stays.
        ''' </summary>
        <Test()> Public Sub ImportAfterATickInTheListIsSaved()
            Dim Adapter As New AffiliationsTableAdapter()
            Dim Tag As String = Guid.NewGuid().ToString("N")
            Dim Files As String() = {"a", "b", "c"}.Select(Function(N) IO.Path.Combine(IO.Path.GetTempPath(), Tag & " " & N & ".jpg")).ToArray()
            WritePictures(Files)
            Try
                DorraNex.Common.Globals.MainAffiliationsCollection.ImportPictures({Files(0), Files(1)})
                DorraNex.Common.Globals.MainAffiliationThumbnailsCollection.Load(False)
                For Each R As AffiliationsAccess.AffiliationThumbnailsRow In DorraNex.Common.Globals.MainAffiliationThumbnailsCollection.DataTable.Rows
                    If R.Caption.StartsWith(Tag) Then R.Selected = True
                Next
                DorraNex.Common.Globals.MainAffiliationThumbnailsCollection.Save()
                DorraNex.Common.Globals.MainAffiliationsCollection.ImportPictures({Files(2)})
                Dim Rows As AffiliationsAccess.AffiliationsRow() = Adapter.GetData().Rows.Cast(Of AffiliationsAccess.AffiliationsRow)().Where(Function(R) R.Caption.StartsWith(Tag)).OrderBy(Function(R) R.Caption).ToArray()
                Assert.AreEqual(New String() {Tag & " a", Tag & " b", Tag & " c"}, Rows.Select(Function(R) R.Caption).ToArray())
                Assert.AreEqual(New Boolean() {True, True, False}, Rows.Select(Function(R) R.Selected).ToArray())
            Finally
                Array.ForEach(Files, AddressOf IO.File.Delete)
                For Each R As AffiliationsAccess.AffiliationsRow In Adapter.GetData().Rows.Cast(Of AffiliationsAccess.AffiliationsRow)().Where(Function(Row) Row.Caption.StartsWith(Tag)).ToArray()
                    Adapter.Delete(R.ID, R.Caption, R.Sort, R.Selected)
                Next
            End Try
        End Sub

        ''' <summary>Writes a small JPEG picture to each of the files.</summary>
        Private Shared Sub WritePictures(ByVal Files As String())
            For Each File As String In Files
                Using Bmp As New Bitmap(8, 8)
                    Bmp.Save(File, Imaging.ImageFormat.Jpeg)
                End Using
            Next
        End Sub
    End Class
End Namespace
