''' <summary>The Addresses tab: open a list, the grid menu, close and Next.</summary>
Public Class AddressTests
    Friend Shared Function List(name As String, count As Integer, Optional sep As String = ",") As String
        Dim lines As New List(Of String) From {"Name" & sep & "EMail"}
        For i = 1 To count
            lines.Add("Name" & i & sep & "name" & i & "@ezmailer.test")
        Next
        Return MakeFile(name, lines.ToArray())
    End Function

    Friend Shared Sub Open(f As frmMain, path As String)
        ' The path is queued before the click, so it is already waiting when the open handler asks
        ' for a file.
        Files.Enqueue(path)
        Click(f, "btnOpenAddFile_Click")
    End Sub

    <Fact>
    Public Sub OpenList_FillsGridConfirmsEmailColumnAndStopsAtTrialLimit()
        Run(Sub()
                Dim f = MainWindow()
                Open(f, List("list.csv", 30))
                ' Thirty rows are written but the count stops at 25. The last loaded row is
                ' therefore index 24, which holds name25.
                Assert.Equal("25", f.txtRecords.Text)
                Assert.Equal("name25@ezmailer.test", f.DataGrid.Rows(24).Cells(1).Value)
                ' giEmail holds the address column counted from 0: Name is 0 and EMail is 1.
                Assert.Equal(1, giEmail)
                Assert.True(f.btnColumns.Enabled)
                Open(f, List("list.txt", 2, vbTab))
                Assert.Equal("2", f.txtRecords.Text)
                Assert.Equal("EMail", f.DataGrid.Columns(1).HeaderText)
                ' A list that has no address column is refused with a message instead of being
                ' loaded.
                Open(f, MakeFile("none.csv", "Name,City", "Ann,Paris"))
                Assert.Contains(Said, Function(s) s.StartsWith("Could not find e-mail address column!"))
            End Sub)
    End Sub

    <Fact>
    Public Sub OpenList_RefusesAFileOpenElsewhere()
        Dim path = List("locked.csv", 3)
        Run(Sub()
                Dim f = MainWindow()
                ' FileShare.None holds the file only while Open runs. The lock ends with the Using
                ' block, before the asserts.
                Using lock As New IO.FileStream(path, IO.FileMode.Open, IO.FileAccess.ReadWrite, IO.FileShare.None)
                    Open(f, path)
                End Using
                Assert.Contains("File is open in another program!", Said)
                Assert.Equal("", f.txtAddressFile.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub GridMenu_SortsHidesRowsAndMoves()
        Run(Sub()
                Dim f = MainWindow()
                Open(f, List("list.csv", 3))
                Dim cell = f.DataGrid.GetCellDisplayRectangle(0, 0, False)
                ' The right-click lands two pixels inside the first cell's rectangle, so the menu
                ' belongs to that cell's column.
                Click(f, "DataGrid_MouseDown", New MouseEventArgs(MouseButtons.Right, 1, cell.X + 2, cell.Y + 2, 0))
                Click(f, "cmColumns_Clicked", New ToolStripItemClickedEventArgs(f.SortD))
                Assert.Equal("Name3", f.DataGrid.Rows(0).Cells(0).Value)
                Click(f, "cmColumns_Clicked", New ToolStripItemClickedEventArgs(f.SortA))
                Assert.Equal("Name1", f.DataGrid.Rows(0).Cells(0).Value)
                f.DataGrid.CurrentCell = f.DataGrid.Rows(1).Cells(0)
                Click(f, "cmColumns_Clicked", New ToolStripItemClickedEventArgs(f.btnDeleteRow))
                ' Deleting a row hides it instead of removing it, yet the record count still drops
                ' from 3 to 2.
                Assert.False(f.DataGrid.Rows(1).Visible)
                Assert.Equal("2", f.txtRecords.Text)
                Click(f, "cmColumns_Clicked", New ToolStripItemClickedEventArgs(f.btnFirstRow))
                Assert.True(f.DataGrid.Rows(0).Selected)
                ' The right-click left the menu open, so it is closed before the test ends.
                f.cmColumns.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub Next_RefusesWithoutListAndMovesOnWithOne_CloseEmptiesIt()
        Run(Sub()
                Dim f = MainWindow()
                Click(f, "btnAddOk_Click")
                Assert.Contains("No list loaded or no Email column selected!", Said)
                Open(f, List("list.csv", 2))
                Click(f, "btnAddOk_Click")
                Assert.Same(f.tabMessage, f.TabControl1.SelectedTab)
                Click(f, "btnCloseAddGrid_Click")
                ' Closing the grid removes its columns as well as the file name.
                Assert.Equal(0, f.DataGrid.ColumnCount)
                Assert.Equal("", f.txtAddressFile.Text)
            End Sub)
    End Sub
End Class
