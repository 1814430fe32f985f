''' <summary>The Utilities tab: open, save, close, filter, split, column menu, merge, print.</summary>
Public Class UtilityTests
    ''' <summary>
    ''' Ticks or clears the header-row box before opening, then queues the path so the Open
    ''' handler's file dialog receives it instead of being cancelled.
    ''' </summary>
    Private Shared Sub Open(f As frmMain, path As String, Optional header As Boolean = True)
        f.chkUtilHeaderRow.Checked = header
        Files.Enqueue(path)
        Click(f, "btnUtilOpenAddFile_Click")
    End Sub

    ''' <summary>
    ''' Reads one column as strings, skipping the grid's new-row placeholder and any row hidden by
    ''' filtering; an empty cell reads as Nothing, which the merge test relies on.
    ''' </summary>
    Private Shared Function Cells(f As frmMain, col As Integer) As List(Of String)
        Return f.UtilDataGrid.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow AndAlso r.Visible).Select(Function(r) CStr(r.Cells(col).Value)).ToList()
    End Function

    ''' <summary>
    ''' Opens the grid's column context menu the way a user would: a right mouse-down on that
    ''' column's header, then a click on the given item, then closing the menu so the next call
    ''' starts from a clean state.
    ''' </summary>
    Private Shared Sub Menu(f As frmMain, col As Integer, item As ToolStripItem)
        ' Row -1 is the header row, and the 2-pixel offset keeps the click inside the header cell
        ' rather than on its border.
        Dim cell = f.UtilDataGrid.GetCellDisplayRectangle(col, -1, False)
        Click(f, "UtilDataGrid_MouseDown", New MouseEventArgs(MouseButtons.Right, 1, cell.X + 2, cell.Y + 2, 0))
        Click(f, "cmUtils_ItemClicked", New ToolStripItemClickedEventArgs(item))
        f.cmUtils.Close()
    End Sub

    <Fact>
    Public Sub OpenWithOrWithoutHeader_SaveCsvQuotedOrTabbed_CloseAsksToSave()
        ' Two tab-separated lines with no header row, so opening with header:=False has to
        ' generate Col1 and Col2.
        Dim path = MakeFile("list.txt", "ann smith" & vbTab & "ann@u.test", "bob" & vbTab & "bob@u.test")
        Dim dir = IO.Path.GetDirectoryName(path)
        Run(Sub()
                Dim f = MainWindow()
                Open(f, path, header:=False)
                Assert.Equal("Col1", f.UtilDataGrid.Columns(0).HeaderText)
                Assert.Equal("2", f.txtUtilRecs.Text)
                Files.Enqueue(IO.Path.Combine(dir, "out.csv"))
                Click(f, "btnUtilSave_Click")
                ' The save writes every field quoted and comma-separated, and it includes the
                ' generated header line even though the source file had none.
                Assert.Equal({"""Col1"",""Col2""", """ann smith"",""ann@u.test""", """bob"",""bob@u.test"""}, IO.File.ReadAllLines(IO.Path.Combine(dir, "out.csv")))
                ' Reopening the saved CSV with a header turns its first line back into column
                ' names, so the grid still has two records.
                Open(f, IO.Path.Combine(dir, "out.csv"))
                Assert.Equal("Col1", f.UtilDataGrid.Columns(0).HeaderText)
                Assert.Equal("2", f.txtUtilRecs.Text)
                ' An empty row plus an edit marks the list as changed; each of the three "Save
                ' changes?" prompts counted below comes from this unsaved state.
                f.UtilDataGrid.Rows.Add() ' a row the user added and left empty
                Menu(f, 0, f.cmUtils.Items.Cast(Of ToolStripItem).First(Function(i) i.Text = "Proper Capitalization"))
                Click(f, "btnUtilOpenAddFile_Click") ' Yes to saving, then the save dialog is cancelled: the list stays
                Click(f, "btnUtilClose_Click") ' the same on Close
                Assert.Equal(2, f.UtilDataGrid.ColumnCount)
                Files.Enqueue(IO.Path.Combine(dir, "out.txt"))
                Click(f, "btnUtilClose_Click")
                ' Prompts come from the Open click, the first Close click and the second Close
                ' click; only the last one has a queued path, so only that one saves and clears
                ' the grid.
                Assert.Equal(3, Said.Where(Function(s) s = "Save changes?").Count())
                ' Index 1 skips the header line. The .txt extension gives tab-separated output,
                ' and "ann smith" has become "Ann Smith".
                Assert.Equal("Ann Smith" & vbTab & "ann@u.test", IO.File.ReadAllLines(IO.Path.Combine(dir, "out.txt"))(1))
                Assert.Equal(0, f.UtilDataGrid.ColumnCount)
            End Sub)
    End Sub

    <Fact>
    Public Sub Filter_HidesAndLogsDuplicateBlankMalformedAndSuspiciousAddresses()
        ' Of seven records, A and F are kept. B repeats A, C is blank, D is malformed, E is a
        ' suspicious address and G has no email field, which gives the five log entries.
        Dim path = MakeFile("list.csv", "Name,EMail", "A,good@f.test", "B,good@f.test", "C,", "D,not-an-address", "E,unsubscribe@f.test", "F,other@f.test", "G")
        Run(Sub()
                Dim f = MainWindow()
                Open(f, path)
                Click(f, "btnFilter_Click")
                Assert.Equal({"good@f.test", "other@f.test"}, Cells(f, 1))
                Assert.Equal("2", f.txtUtilRecs.Text)
                ' Each log line is read as the message column, a space, then the address column,
                ' matching the asserted texts.
                Dim log = f.LogGrid.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) CStr(r.Cells(2).Value) & " " & CStr(r.Cells(1).Value)).ToList()
                Assert.Equal(5, log.Count)
                Assert.Contains("ERROR:  Suspicious unsubscribe@f.test", log)
                Assert.Contains("ERROR:  Missing/Invalid not-an-address", log)
                Assert.Contains(Said, Function(s) s.StartsWith("5 Duplicate/invalid addresses found and removed."))

                ' "No" declines saving the filtered list when the next file is opened; "Yes" then
                ' confirms the row delete.
                Reply = "No"
                Open(f, MakeFile("dups.csv", "Name,EMail", "A,dup@f.test", "B,dup@f.test"))
                Reply = "Yes"
                f.UtilDataGrid.CurrentCell = f.UtilDataGrid.Rows(0).Cells(0)
                Menu(f, 0, f.cmUtils.Items.Cast(Of ToolStripItem).First(Function(i) i.Text = "Delete Selected Row"))
                Reply = "No"
                ' Deleting one of two equal addresses leaves a single copy, so the filter reports
                ' that nothing was found.
                Click(f, "btnFilter_Click") ' the copy left after a delete is no duplicate
                Assert.Equal({"dup@f.test"}, Cells(f, 1))
                Assert.Contains("Finished - no duplicate/invalid addresses found.", Said)
            End Sub)
    End Sub

    <Fact>
    Public Sub Split_WritesFilesOfNRecords()
        ' 300 numbered records under one header line, giving enough rows for a split to need more
        ' than one chunk size.
        Dim rows = Enumerable.Range(1, 300).Select(Function(i) "N" & i & ",n" & i & "@s.test")
        Dim path = MakeFile("list.csv", {"Name,EMail"}.Concat(rows).ToArray())
        Dim outDir = IO.Path.GetDirectoryName(MakeFile("x", ""))
        Run(Sub()
                Dim f = MainWindow()
                Open(f, path)
                ' Once handles only the first frmSplitFile dialog. Cancelling its folder picker
                ' must leave the typed folder unchanged before the options are chosen and OK is
                ' pressed.
                OnDialog = Function(d) MessageTests.Once(Of frmSplitFile)(d,
                    Sub(s)
                        s.txtFolder.Text = outDir
                        Click(s, "txtFolder_ButtonCustomClick") ' the folder dialog, cancelled
                        Assert.Equal(outDir, s.txtFolder.Text)
                        s.txtBaseName.Text = "part"
                        s.cboRecords.SelectedIndex = 0
                        s.radTab.Checked = True
                        s.cmdOK.PerformClick()
                    End Sub)
                Click(f, "btnSplitFile_Click")
                MessageTests.Check()
                ' With the first record-count choice and tab output, part1.txt has 26 lines and no
                ' part2.txt is written.
                Assert.Equal(26, IO.File.ReadAllLines(IO.Path.Combine(outDir, "part1.txt")).Length)
                Assert.False(IO.File.Exists(IO.Path.Combine(outDir, "part2.txt")))
            End Sub)
    End Sub

    <Fact>
    Public Sub ColumnMenu_EditsHeaderFindsSortsAndDeletes()
        Dim path = MakeFile("list.csv", "Name,EMail,City", "Cid,c@m.test,X", "Ann,a@m.test,Y", "Bob,b@m.test,Z")
        Run(Sub()
                Dim f = MainWindow()
                Open(f, path)
                ' Looks up context-menu items by their visible text, so the test does not depend
                ' on their order in the menu.
                Dim item = Function(t As String) f.cmUtils.Items.Cast(Of ToolStripItem).First(Function(i) i.Text = t)
                ' Returning False passes any other dialog on; the column-header dialog gets the
                ' new name and is confirmed.
                OnDialog = Function(d)
                               If TypeOf d IsNot frmColHeader Then Return False
                               Dim c = DirectCast(d, frmColHeader)
                               c.txtColumn.Text = "Town"
                               c.cmdOK.PerformClick()
                               Return True
                           End Function
                Menu(f, 2, item("Edit Column Header"))
                Assert.Equal("Town", f.UtilDataGrid.Columns(2).HeaderText)
                ' Sorting on Name descending gives Cid, Bob, Ann.
                Menu(f, 0, item("Sort Descending"))
                Assert.Equal({"Cid", "Bob", "Ann"}, Cells(f, 0))
                f.txtFind.Text = "bob"
                ' Passing btnFind as the clicked item runs the search; the lowercase "bob" still
                ' selects the row holding "Bob", as the assertion shows.
                Menu(f, 0, f.btnFind)
                Assert.Equal("Bob", f.UtilDataGrid.CurrentRow.Cells(0).Value)
                Menu(f, 0, item("Delete Selected Row"))
                ' The delete removes the current row, the one Find selected, which leaves Ann and
                ' Cid.
                Assert.Equal({"Ann", "Cid"}, Cells(f, 0))
                Menu(f, 2, item("Delete Column"))
                Assert.Equal(2, f.UtilDataGrid.ColumnCount)
            End Sub)
    End Sub

    <Fact>
    Public Sub Merge_AddsFillerColumnsDeletesAColumnAndAppendsTheRows()
        ' The first list has four columns and the second has three, so the merge grid must pad the
        ' second list to line up with the first.
        Dim first = MakeFile("a.csv", "Name,EMail,City,Zip", "Ann,a@g.test,X,1")
        Dim second = MakeFile("b.csv", "Name,EMail,Note", "Bob,b@g.test,not merged")
        Run(Sub()
                Dim f = MainWindow()
                Open(f, first)
                f.chkMerge.Checked = True
                Open(f, second)
                Assert.True(f.btnMerge.Enabled)
                ' The second list's missing fourth column appears in the merge grid as a filler
                ' column at index 3.
                Assert.Equal("Filler#1", f.MergeGrid.Columns(3).HeaderText)
                Dim cell = f.MergeGrid.GetCellDisplayRectangle(2, -1, False)
                Click(f, "MergeGrid_MouseDown", New MouseEventArgs(MouseButtons.Right, 1, cell.X + 2, cell.Y + 2, 0))
                ' Item 0 of the merge menu, used on the Note column at index 2, deletes it, so
                ' Filler#1 shifts down to index 2.
                Click(f, "cmMerge_Clicked", New ToolStripItemClickedEventArgs(f.cmMerge.Items(0)))
                f.cmMerge.Close()
                Assert.Equal("Filler#1", f.MergeGrid.Columns(2).HeaderText)
                Click(f, "cmMerge_Clicked", New ToolStripItemClickedEventArgs(f.cmMerge.Items.Cast(Of ToolStripItem).Single(Function(i) i.Text = "Merge Lists")))
                Assert.Equal({"a@g.test", "b@g.test"}, Cells(f, 1))
                ' Bob's row gets Nothing under City, because that slot was the filler column
                ' rather than his Note.
                Assert.Equal({"X", Nothing}, Cells(f, 2))
                Assert.Contains("Merge complete", Said)
                Assert.False(f.btnMerge.Enabled)
            End Sub)
    End Sub

    <Fact>
    Public Sub Print_PreviewsThePagesWithPageButtonsZoomAndPageViews_AndPrintsToThePrinter()
        Run(Sub()
                Dim f = MainWindow()
                ' 25 loaded rows plus 185 typed rows gives 210 rows; at 59 rows a page that is
                ' 59+59+59+33, so 4 pages.
                Open(f, AddressTests.List("list.csv", 25))
                For i = 1 To 185
                    f.UtilDataGrid.Rows.Add("Typed" & i, If(i = 1, Nothing, "typed" & i & "@p.test"))
                Next
                Click(f, "btnPrint_Click")
                Dim p = Application.OpenForms.OfType(Of frmPrintPreview).Single()
                Application.DoEvents()
                Assert.Equal({4, 4}, {p.iPages, p.mTotalPages}) ' 59 rows a page
                Dim doc = p.ppv.Document
                ' Reflection reads the document's PrintPage delegate; the target of its first
                ' handler is the report object, whose private iDataRow tracks the next row to
                ' print.
                Dim report = DirectCast(Field(doc, "PrintPage"), [Delegate]).GetInvocationList()(0).Target
                Dim rowsDone As New List(Of Integer)
                ' This handler is added after the report's own, so it runs after each page is
                ' drawn and records how far that page got.
                AddHandler doc.PrintPage, Sub() rowsDone.Add(CInt(Field(report, "iDataRow")))
                ' A preview controller renders the pages in memory, so calling Print here sends
                ' nothing to a printer.
                doc.PrintController = New Drawing.Printing.PreviewPrintController()
                doc.Print()
                Assert.Equal(59, rowsDone(0)) ' the row with an empty cell stops no page
                Click(p, "NextClick")
                Assert.Equal(1, p.ppv.StartPage)
                Click(p, "PreviousClick")
                Assert.Equal(0, p.ppv.StartPage)
                Dim zoom = p.ppv.Zoom
                Click(p, "cmdZoomIn_Click")
                Assert.True(p.ppv.Zoom > zoom)
                p.cboView.SelectedIndex = 1
                ' With two pages in view, Next advances StartPage by two, from 0 to 2.
                Click(p, "NextClick") ' past the two pages in view
                Assert.Equal(2, p.ppv.StartPage)
                p.cboView.SelectedIndex = 2
                ' The third view choice lays out four pages, checked as columns times rows.
                Assert.Equal(4, p.ppv.Columns * p.ppv.Rows)
                ' The printer output is picked up as PDF files under HOME/PDF; the count taken
                ' before printing tells the new file apart from earlier ones.
                Dim pdfs = IO.Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF")
                Dim printed = If(IO.Directory.Exists(pdfs), IO.Directory.GetFiles(pdfs).Length, 0)
                Click(p, "PrintClick")
                Dim page As Text.RegularExpressions.Match = Nothing
                ' The polling runs up to 100 times at 200 ms each, about 20 seconds, until a new
                ' file appears whose newest MediaBox can be parsed.
                For i = 1 To 100
                    If IO.Directory.Exists(pdfs) AndAlso IO.Directory.GetFiles(pdfs).Length > printed Then
                        page = Text.RegularExpressions.Regex.Match(IO.File.ReadAllText(IO.Directory.GetFiles(pdfs).OrderBy(Function(pdf) IO.File.GetLastWriteTime(pdf)).Last()), "/MediaBox \[0 0 (\d+) (\d+)\]")
                        If page.Success Then Exit For
                    End If
                    Threading.Thread.Sleep(200)
                Next
                Assert.Equal(printed + 1, IO.Directory.GetFiles(pdfs).Length)
                ' The MediaBox groups are width then height, so a width greater than the height
                ' means the page was printed in landscape.
                Assert.True(CInt(page.Groups(1).Value) > CInt(page.Groups(2).Value)) ' printed in landscape
                Click(p, "cmdExit_Click")
            End Sub)
    End Sub
End Class
