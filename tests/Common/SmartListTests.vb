Imports System.IO
Imports NUnit.Framework
Imports DorraNex.Common.Controls
Imports DorraNex.Common.Objects

Namespace Common
    ''' <summary>
    ''' The one SmartList (DorraNex.Common) showing a file-based collection, as the Commercial lists (DorraNex.Commercial.Desktop) use it.
    ''' </summary>
    <TestFixture()> Public Class SmartListTests

        ''' <summary>
        ''' A file-based collection built as DorraNex.Commercial's are (a DataSet over a folder) whose owner adds its
        ''' items; DorraNex.Commercial itself is not referenced by the tests.
        ''' </summary>
        Private Class OwnerAddedItems
            Inherits IVBaseItemsCollection

            Public Sub New(ByVal Dir As DirectoryInfo)
                MyBase.New(Dir, NewDataSet())
                _SupportedAddMode = DorraNex.Common.Enums.SupportedAddMode.RequestAdd
            End Sub

            Private Shared Function NewDataSet() As DataSet
                Dim Data As New DataSet("Rooms")
                With Data.Tables.Add("items").Columns
                    .Add("Key")
                    .Add("Name")
                End With
                Return Data
            End Function

            Protected Overrides Function ItemWorker(ByVal Key As String) As IVBaseItem
                Return Nothing
            End Function

            Public Overrides Function IVTypeName(Optional ByVal Format As DorraNex.Common.Enums.IVTypeNameFormatEnum = DorraNex.Common.Enums.IVTypeNameFormatEnum.Plural) As String
                Return "Rooms"
            End Function
        End Class

        Private Shared Function TwoRooms(ByVal Dir As DirectoryInfo) As OwnerAddedItems
            Dim Rooms As New OwnerAddedItems(Dir)
            Rooms.DataTable.Rows.Add("001", "Hall")
            Rooms.DataTable.Rows.Add("002", "Kitchen")
            Return Rooms
        End Function

        <Test()> Public Sub ToolNewAsksTheOwnerToAddAfterTheSelectedRow()
            Dim Dir As DirectoryInfo = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName()))
            Try
                Using Host As New Form, List As New SmartList
                    Host.Controls.Add(List)
                    Host.Show()
                    Dim Rooms As OwnerAddedItems = TwoRooms(Dir)
                    List.Items = Rooms
                    List.SelectedDataRowIndex = 1
                    Dim Requested As IVBaseItemsCollection = Nothing, Position As Integer = -1
                    AddHandler List.AddRequested, Sub(Items, Pos)
                                                      Requested = Items
                                                      Position = Pos
                                                  End Sub

                    ' A mouse click on a tool reaches the list as the strip's ItemClicked (Mono's
                    ' PerformClick raises only the item's own Click).
                    Dim Strip As ToolStrip = CType(List.Controls.Find("MainToolStrip", True)(0), ToolStrip)
                    GetType(ToolStrip).GetMethod("OnItemClicked", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic) _
                        .Invoke(Strip, New Object() {New ToolStripItemClickedEventArgs(Strip.Items("toolNew"))})

                    Assert.AreSame(Rooms, Requested)
                    Assert.AreEqual(2, Position)
                End Using
            Finally
                Dir.Delete(True)
            End Try
        End Sub

        ''' <summary>
        ''' The Commercial editors clear the lists below a list through its SelectedItemChanged, so
        ''' taking its collection away must report that nothing is selected.
        ''' </summary>
        <Test()> Public Sub SelectionChangesAreReportedUpToTheCollectionGoing()
            Dim Dir As DirectoryInfo = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName()))
            Try
                Using Host As New Form, List As New SmartList
                    Host.Controls.Add(List)
                    Host.Show()
                    List.Items = TwoRooms(Dir)
                    Dim Reported As New List(Of Integer)
                    AddHandler List.SelectedItemChanged, Sub(Sender, E) Reported.Add(E.SelectedDataRowIndex)

                    List.SelectedDataRowIndex = 1
                    List.Items = Nothing

                    Assert.AreEqual(New Integer() {1, -1}, Reported.ToArray())
                End Using
            Finally
                Dir.Delete(True)
            End Try
        End Sub

        ''' <summary>
        ''' Commercial narratives keep their text in a column other than Name: the list shows the
        ''' columns the table's settings mark as shown (hidden = FALSE).
        ''' </summary>
        <Test()> Public Sub ListShowsTheColumnsTheSettingsMarkAsShown()
            Dim Dir As DirectoryInfo = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName()))
            Try
                Using Host As New Form, List As New SmartList
                    Host.Controls.Add(List)
                    Host.Show()
                    Dim Rooms As OwnerAddedItems = TwoRooms(Dir)
                    Rooms.DataTable.Columns("Name").ExtendedProperties("hidden") = "True"
                    Rooms.DataTable.Columns("Key").ExtendedProperties("hidden") = "false"
                    List.Items = Rooms
                    Dim Grid As DataGridView = List.DataGridView
                    Assert.AreEqual(New String() {"Key"}, Grid.Columns.Cast(Of DataGridViewColumn)().Select(Function(c) c.DataPropertyName).ToArray())
                    Assert.AreEqual("002", Grid.Rows(1).Cells(0).FormattedValue)
                End Using
            Finally
                Dir.Delete(True)
            End Try
        End Sub

    End Class
End Namespace
