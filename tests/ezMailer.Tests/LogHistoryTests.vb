''' <summary>The Log and History tabs: save, error rows, clear, print.</summary>
Public Class LogHistoryTests
    Private Shared Function WithLog(f As frmMain) As frmMain
        Dim list = MakeFile("list.csv", "Name,EMail", "Ann,ann@log.test", "Bob,bob@log.test")
        AddressTests.Open(f, list)
        ' The log rows are written against a copy of the address grid, so it is cloned before
        ' WriteToErrorLog runs.
        Calls(f, "CloneGrid", f.DataGrid)
        WriteToErrorLog("ann@log.test", f.DataGrid, "Sent")
        WriteToErrorLog("bob@log.test", f.DataGrid, "ERROR:  refused")
        f.LogGrid.Rows.Add("Cid", Nothing, "ERROR:  Blank E-Mail Address") ' as a send logs a list row "Cid" with no address
        Return f
    End Function

    <Fact>
    Public Sub Log_SavesAllRowsOrTheErrorRows_TabDelimited_AndClears()
        Dim dir = IO.Path.GetDirectoryName(MakeFile("x", ""))
        Run(Sub()
                Dim f = WithLog(MainWindow())
                Files.Enqueue(IO.Path.Combine(dir, "run.log"))
                Click(f, "cmdSaveLog_Click")
                Files.Enqueue(IO.Path.Combine(dir, "errors.txt"))
                Click(f, "btnErrorRows_Click")
                ' The missing address of row Cid leaves an empty field between two tabs.
                Assert.Equal({"Name" & vbTab & "EMail" & vbTab & "ezMailer Status",
                              "Ann" & vbTab & "ann@log.test" & vbTab & "Sent",
                              "Bob" & vbTab & "bob@log.test" & vbTab & "ERROR:  refused",
                              "Cid" & vbTab & vbTab & "ERROR:  Blank E-Mail Address"},
                             IO.File.ReadAllLines(IO.Path.Combine(dir, "run.log")))
                ' Only rows whose status begins with ERROR are saved, along with the header: 1
                ' plus 2 gives 3 lines.
                Assert.Equal(3, IO.File.ReadAllLines(IO.Path.Combine(dir, "errors.txt")).Length)
                Click(f, "cmdClearLog_Click")
                ' The grid's blank new row may remain, so at most one row is allowed.
                Assert.True(f.LogGrid.RowCount <= 1)
            End Sub)
    End Sub

    <Fact>
    Public Sub History_ListsRunsSavesThemAndClears()
        Dim saved = IO.Path.Combine(IO.Path.GetDirectoryName(MakeFile("x", "")), "history.txt")
        Run(Sub()
                ' A fresh database means the run just added is the first history row.
                NewDatabase()
                Dim f = MainWindow()
                AddressTests.Open(f, AddressTests.List("list.csv", 2))
                f.txtSubject.Text = "Run subject"
                Calls(f, "AddHistory")
                Assert.Equal("Run subject", f.HistoryGrid.Rows(0).Cells("Subject").Value)
                Files.Enqueue(saved)
                Click(f, "ButtonItem2_Click")
                Dim line = IO.File.ReadAllLines(saved)(0).Split(ControlChars.Tab)
                ' The first field is skipped. The rest are the address file, an empty field, the
                ' subject and the record count of 2.
                Assert.Equal({f.txtAddressFile.Text, "", "Run subject", "2"}, line.Skip(1))
                Click(f, "btnClearHistory_Click")
                ' The grid's new row is not a record, so only real rows are counted.
                Assert.Equal(0, f.HistoryGrid.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
            End Sub)
    End Sub
End Class
