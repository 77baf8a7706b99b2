Imports NUnit.Framework
Imports BriroZo.Controls

Namespace BriroZoControlsTests
    ''' <summary>SmartGrid shows the lists of the editors and moves their rows in place.</summary>
    <TestFixture()> Public Class SmartGridTests

        Private Function NewGrid(ByVal ParamArray Names() As String) As SmartGrid
            Dim Table As New DataTable("Items")
            Table.Columns.Add("Name", GetType(String))
            For Each Name As String In Names
                Table.Rows.Add(Name)
            Next
            Dim Grid As New SmartGrid()
            Grid.DataTable = Table
            Return Grid
        End Function

        Private Function Order(ByVal Grid As SmartGrid) As String
            Return String.Join(",", Grid.DataTable.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("Name"))))
        End Function

        <Test()> Public Sub MoveRowGoesTheWayOfItsDirection()
            Using Grid As SmartGrid = NewGrid("a", "b", "c", "d")
                Assert.AreEqual(1, Grid.MoveRow(0, SmartGrid.MoveRowDirectionType.MoveDownByRow))
                Assert.AreEqual("b,a,c,d", Order(Grid))
                Assert.AreEqual(3, Grid.MoveRow(1, SmartGrid.MoveRowDirectionType.MoveToBottom))
                Assert.AreEqual("b,c,d,a", Order(Grid))
                Assert.AreEqual(0, Grid.MoveRow(0, SmartGrid.MoveRowDirectionType.MoveUpByRow))
                Assert.AreEqual("b,c,d,a", Order(Grid))
            End Using
        End Sub

        <Test()> Public Sub SelectingARowFilteredOutOfTheViewClearsTheSelection()
            Using Grid As SmartGrid = NewGrid("a", "b", "c")
                Grid.DataTable.DefaultView.RowFilter = "Name <> 'c'"
                Grid.SelectedDataRowIndex = 1
                Assert.AreEqual(1, Grid.SelectedDataRowIndex)
                Grid.SelectedDataRowIndex = 2
                Assert.AreEqual(-1, Grid.SelectedGridRowIndex)
            End Using
        End Sub

        <Test()> Public Sub SpringColumnTakesTheWidthTheOthersLeave()
            Using Grid As New FlexGridEx()
                Grid.Cols.Count = 3
                Grid.Cols(0).Width = 30 : Grid.Cols(1).Width = 50 : Grid.Cols(2).Name = "Description"
                Grid.SpringColMinWidth = 40
                Grid.SpringColName = "Description"
                Grid.Size = New Size(300 + Grid.Width - Grid.ClientSize.Width, 200)
                Assert.AreEqual(220, Grid.Cols(2).Width)
                Grid.Width -= 250
                Assert.AreEqual(40, Grid.Cols(2).Width)
            End Using
        End Sub

    End Class
End Namespace
