Imports ezMailer.Tests.MessageTests

''' <summary>The HTML editor (frmEditor with frmIMG, frmTable, frmHTML), the spell check and the text editor.</summary>
Public Class EditorTests
    ''' <summary>A path in a new folder, for a file the program writes.</summary>
    Private Shared Function NewPath(name As String) As String
        ' MakeFile writes a file named "_", and only its folder is kept. The file that the program
        ' saves then gets its own name in that folder.
        Return IO.Path.Combine(IO.Path.GetDirectoryName(MakeFile("_")), name)
    End Function

    Private Shared Function Item(items As ToolStripItemCollection, text As String) As ToolStripItem
        ' Single throws unless exactly one item has this text, so a missing or doubled menu entry
        ' fails the test here.
        Return items.Cast(Of ToolStripItem).Single(Function(i) i.Text = text)
    End Function

    ''' <summary>A main window in HTML mode with a subject, its editor answered by act.</summary>
    Private Shared Function NewHtml(subject As String, act As Action(Of frmEditor)) As frmMain
        Dim f = MainWindow()
        f.radHTML.Checked = True
        f.txtSubject.Text = subject
        ' Only the handler is installed here. The editor opens on a later click such as
        ' cmdNew_Click, so callers can still load a list first.
        OnDialog = Function(d) Once(d, act)
        Return f
    End Function

    <Fact>
    Public Sub HtmlEditor_TypedTextAndMergeField_SaveNewLandsInTheFileAndTheWindow_CloseAsksToSave()
        Dim page = NewPath("new.htm")
        Run(Sub()
                Dim f = NewHtml("Spring",
                    Sub(ed)
                        Body(ed).SelectedText = "Dear "
                        ' The %Name% merge item is placed at the caret, right after the typed
                        ' "Dear ".
                        Item(ed.Editor.ContextMenuStrip.Items, "%Name%").PerformClick()
                        Files.Enqueue(page)
                        ed.Editor.SaveNew.PerformClick()
                        ed.Editor.Exit.PerformClick()
                    End Sub)
                ' The list is loaded before the editor opens, and its Name header matches the
                ' %Name% field used above.
                AddressTests.Open(f, AddressTests.List("list.csv", 2))
                Click(f, "cmdNew_Click")
                Check()
                Dim saved = IO.File.ReadAllText(page)
                ' The saved page takes its title from the subject, and HTML, HEAD, TITLE and BODY
                ' come back in capitals.
                Assert.Contains("<TITLE>Spring</TITLE>", saved)
                Assert.Contains("<BODY>Dear %Name%</BODY>", saved)
                Assert.Equal(saved, f.RTB.DocumentText)
                Assert.Equal(page, f.lblFileName.Text)
                Assert.Equal({"Saved..."}, Said)
                ' The first round answers No, so " No" is dropped. The second answers Yes, so only
                ' " Yes" reaches the file.
                For Each answer In {"No", "Yes"}
                    Reply = answer
                    OnDialog = Function(d) Once(Of frmEditor)(d,
                        Sub(ed)
                            Body(ed).AppendText(" " & answer)
                            ed.Editor.Exit.PerformClick()
                        End Sub)
                    Click(f, "Edit_Click")
                    Check()
                Next
                Assert.Contains("<BODY>Dear %Name% Yes</BODY>", IO.File.ReadAllText(page))
                Assert.Equal(IO.File.ReadAllText(page), f.RTB.DocumentText)
                Assert.Equal(2, Said.Where(Function(s) s = "Save changes?").Count())
            End Sub)
    End Sub

    <Fact>
    Public Sub ImageLinkReadsTheSizeAndKeepsTheRatio_BreakAndTableGoInAtTheCaret()
        Dim image = MakeFile("pic.png")
        Using b As New Drawing.Bitmap(40, 20)
            b.Save(image, Drawing.Imaging.ImageFormat.Png)
        End Using
        Dim url = New Uri(image).AbsoluteUri
        Run(Sub()
                Dim html As String = Nothing
                Dim f = NewHtml("Pictures",
                    Sub(ed)
                        Click(ed, "btnImageLink_Click")
                        Click(ed, "btnBreak_Click")
                        Click(ed, "btnTable_Click")
                        html = ed.Editor.BodyHtml
                        ed.Close()
                    End Sub)
                ' The editor's handler is kept and chained with OrElse, so each dialog is answered
                ' by the first handler that takes it: editor, then frmIMG, then frmTable.
                Dim editor = OnDialog
                OnDialog = Function(d) editor(d) OrElse Once(Of frmIMG)(d,
                    Sub(i)
                        i.txtURL.Text = url
                        Click(i, "ButtonX1_Click")
                        ' ButtonX1 reads the 40 by 20 size from the image file itself.
                        Assert.Equal({40, 20}, {i.ipWidth.Value, i.ipHeight.Value})
                        i.ipWidth.Value = 80
                        ' The 2:1 ratio is kept: width 80 gives height 40.
                        Assert.Equal(40, i.ipHeight.Value)
                        i.cmdOK.PerformClick()
                    End Sub) OrElse Once(Of frmTable)(d,
                    Sub(t)
                        t.ipRows.Value = 2
                        t.ipColumns.Value = 3
                        t.ipColWidth.Value = 50
                        t.ipBorder.Value = 1
                        ' RGB 30, 144, 255 is written into the table as BORDERCOLORLIGHT=#1e90ff.
                        t.btnColorLight.SelectedColor = Drawing.Color.FromArgb(30, 144, 255)
                        t.chkSingleLine.Checked = True
                        t.cmdOK.PerformClick()
                    End Sub)
                ' The editor is closed with edits, and this answers its save prompt.
                Reply = "No"
                Click(f, "cmdNew_Click")
                Check()
                Assert.StartsWith("<img style=""HEIGHT: 40px; WIDTH: 80px"" src =  '" & url & "' alt='Image file' ><br><table border=""1"" BORDERCOLORLIGHT=#1e90ff BORDERCOLORDARK=Black style=""border-collapse:collapse;""><tr>", html)
                ' Splitting on "<tr>" gives one more piece than there are matches, so 3 pieces
                ' mean 2 rows. Likewise 6 cells below means 2 rows times 3 columns.
                Assert.Equal(2, html.Split({"<tr>"}, StringSplitOptions.None).Length - 1)
                Assert.Equal(6, html.Split({"<td WIDTH=""50""></td>"}, StringSplitOptions.None).Length - 1)
                Assert.EndsWith("</tr>" & vbCrLf & "</table>", html)
            End Sub)
    End Sub

    <Fact>
    Public Sub HtmlSource_SaveReplacesThePage_CancelAsksAndNoKeepsIt()
        Dim guide = New Uri(MakeFile("guide.htm", "<html><body>Guide page</body></html>")).AbsoluteUri
        Run(Sub()
                Dim pages As New List(Of String)
                ' round is shared by both handlers. frmHTML reads it to choose Save in round 1 and
                ' Cancel in round 2, and to title the page "New 1".
                Dim round = 0
                Dim f = NewHtml("Source",
                    Sub(ed)
                        For round = 1 To 2
                            Click(ed, "btnHTML_Click")
                            ' Each round adds two entries: the source shown in frmHTML, then the
                            ' editor's page after frmHTML closes. Index 0 is therefore the
                            ' original page, and index 1 is the page after Save.
                            pages.Add(ed.Editor.DocumentText)
                        Next
                        Reply = "No"
                        ed.Close()
                    End Sub)
                f.txtHTMLURL.Text = guide
                Dim editor = OnDialog
                OnDialog = Function(d) editor(d) OrElse Once(Of frmHTML)(d,
                    Sub(h)
                        pages.Add(h.RTB.Text)
                        Click(h, "btnGuide_Click")
                        Assert.Contains("Guide page", h.WB.DocumentText)
                        h.cboFont.SelectedIndex = 0
                        h.cboSize.SelectedIndex = 5
                        ' Picking a font and size must change the source box's font to match.
                        Assert.Equal({h.cboFont.SelectedItem.ToString(), h.cboSize.SelectedItem.ToString()}, {h.RTB.Font.Name, CStr(h.RTB.Font.Size)})
                        h.RTB.Text = "<html><head><title>New " & round & "</title></head><body><p>Edited</p></body></html>"
                        Click(h, "btnPreview_Click")
                        Assert.Contains("Edited", h.WB.DocumentText)
                        Reply = "No"
                        Click(h, If(round = 1, "btnSave_Click", "btnCancel_Click"))
                    End Sub)
                Click(f, "cmdNew_Click")
                Check()
                Assert.Contains("<TITLE>Source</TITLE>", pages(0))
                ' Only HTML, HEAD, TITLE and BODY are capitalised; the <p> tag keeps its own case.
                Assert.Equal("<HTML><HEAD><TITLE>New 1</TITLE></HEAD><BODY><p>Edited</p></BODY></HTML>", pages(1))
                ' Round 2 opens on the saved page, and Cancel answered No leaves it unchanged.
                Assert.Equal({pages(1), pages(1)}, pages.Skip(2))
                Assert.Equal({"Save changes?", "Save changes?"}, Said)
            End Sub)
    End Sub

    ''' <summary>
    ''' Set by Speller just before "teh" is deleted. It records the text editor's contents at that
    ''' moment, and stays Nothing while only the HTML editor is open.
    ''' </summary>
    Private Shared beforeDelete As String

    ''' <summary>Answers the spell check: "recieve" replaced by "receive", "teh" deleted, others ignored.</summary>
    Private Shared Function Speller(d As Form) As Boolean
        ' Any message box raised during the check is closed, so that the check can go on.
        If d.GetType().Name = "MessageBoxForm" Then d.Close() : Return True
        Return Once(Of Form)(d,
            Sub(s)
                Dim word = s.Controls.OfType(Of Label).Single().Text
                ' The leading space matters: "recieved" and "tehx" do not end in " recieve" or "
                ' teh", so they are ignored. For example, "...Qzxv recieved" gives Ignore.
                Dim answer = If(word.EndsWith(" recieve"), "Replace", If(word.EndsWith(" teh"), "Delete", "Ignore"))
                ' A replacement word must be selected in the suggestion list before Replace is
                ' pressed.
                If answer = "Replace" Then s.Controls.OfType(Of ListBox).Single().SelectedItem = "receive"
                If answer = "Delete" Then beforeDelete = Application.OpenForms.OfType(Of frmTextEditor).Select(Function(t) t.txtEditor.Text).SingleOrDefault()
                s.Controls.OfType(Of Button).Single(Function(b) b.Text = answer).PerformClick()
            End Sub, "SpellDialog")
    End Function

    <Fact>
    Public Sub SpellCheck_ReplacesIgnoresAndDeletesInBothEditors()
        Dim page = MakeFile("msg.htm", "<HTML><HEAD><TITLE>Spell</TITLE></HEAD><BODY><P>We recieve teh mail, Qzxv recieved tehx</P></BODY></HTML>")
        Dim text = MakeFile("msg.txt", "We recieve teh mail, Qzxv recieved tehx")
        ' The build puts the dictionary beside the program only.
        Run(Sub()
                Dim f = WithPage(page)
                Dim html As String = Nothing, plain As String = Nothing
                Reply = "No"
                OnDialog = Function(d) Speller(d) OrElse Once(Of frmEditor)(d,
                    Sub(ed)
                        Click(ed, "SpellClick")
                        html = ed.Editor.BodyHtml
                        ed.Close()
                    End Sub)
                Click(f, "Edit_Click")
                f.radText.Checked = True
                Files.Enqueue(text)
                Click(f, "cmdOpen_Click")
                OnDialog = Function(d) Speller(d) OrElse Once(Of frmTextEditor)(d,
                    Sub(te)
                        Click(te, "SpellClick")
                        plain = te.txtEditor.Text
                        te.Close()
                    End Sub)
                Click(f, "Edit_Click")
                Check()
                ' Deleting "teh" leaves both surrounding spaces, giving "receive  mail".
                Assert.Equal("<P>We receive  mail, Qzxv recieved tehx</P>", html)
                ' The replacement came first, so "receive" is already in place when "teh" is
                ' deleted.
                Assert.Equal("We receive teh mail, Qzxv recieved tehx" & vbLf, beforeDelete)
                ' The text editor's result ends with a line feed that the file did not have.
                Assert.Equal("We receive  mail, Qzxv recieved tehx" & vbLf, plain)
            End Sub)
    End Sub

    <Fact>
    Public Sub TextEditor_TypesMergesFormatsEditsSavesIntoTheWindow_PreviewIsReadOnly()
        Dim saved = NewPath("new.txt")
        Run(Sub()
                Dim f = MainWindow()
                AddressTests.Open(f, AddressTests.List("list.csv", 2))
                f.radText.Checked = True
                Dim font As Drawing.Font = Nothing
                OnDialog = Function(d) Once(Of frmTextEditor)(d,
                    Sub(te)
                        Dim box = te.txtEditor
                        Assert.Null(Field(box, "context_menu")) ' else Mono's own text box menu opens, and waits
                        ' lParam packs the point, with y in the high word and x in the low word.
                        ' (20 << 16) Or 20 is 1310740, the point 20,20.
                        Calls(box, "WndProc", Message.Create(box.Handle, &H7B, box.Handle, New IntPtr((20 << 16) Or 20))) ' WM_CONTEXTMENU, a right-click
                        Assert.True(te.cmFields.Visible)
                        te.cmFields.Close()
                        box.SelectedText = "Dear "
                        Click(te, "cmFields_ItemClicked", New ToolStripItemClickedEventArgs(Item(te.cmFields.Items, "%Name%")))
                        Assert.Equal("Dear %Name%", box.Text)
                        te.cboF.SelectedIndex = 0
                        te.cboSize.SelectedIndex = 4
                        font = box.Font
                        Assert.Equal({te.cboF.SelectedItem.ToString(), "12"}, {font.Name, CStr(font.Size)})
                        ' The first five characters are "Dear ". They are cut and pasted at the
                        ' end, giving "%Name%Dear ".
                        box.Select(0, 5)
                        Click(te, "btnCut_Click")
                        box.Select(box.TextLength, 0)
                        Click(te, "btnPaste_Click")
                        Assert.Equal("%Name%Dear ", box.Text)
                        ' Undo reverses only the paste, so the cut still stands.
                        Click(te, "btnUndo_Click")
                        Assert.Equal("%Name%", box.Text)
                        box.SelectAll()
                        Click(te, "btnCopy_Click")
                        box.Select(0, 0)
                        ' The whole text is copied and pasted at the start, doubling it to
                        ' "%Name%%Name%".
                        Click(te, "btnPaste_Click")
                        Reply = "Cancel"
                        te.Close() ' Cancel at the prompt: the editor stays with its edits
                        Assert.True(te.Visible)
                        Reply = "Yes"
                        te.Close() ' Yes to saving, then the save dialog is cancelled: the editor stays
                        Assert.True(te.Visible)
                        Files.Enqueue(saved)
                        Click(te, "btnSave_Click")
                    End Sub)
                Click(f, "cmdNew_Click")
                Check()
                Assert.Equal("%Name%%Name%", IO.File.ReadAllText(saved))
                Assert.Equal("%Name%%Name%", f.txtMessage.Text)
                Assert.Equal(saved, f.lblFileName.Text)
                ' The font picked in the editor, 12 point, is carried back to the main window.
                Assert.Equal(font, f.txtMessage.Font)
                f.DataGrid.CurrentCell = f.DataGrid.Rows(1).Cells(0)
                OnDialog = Function(d) Once(Of frmTextEditor)(d,
                    Sub(te)
                        ' Preview fills the fields from the current row: row 1 gives Name2 for
                        ' each %Name%.
                        Assert.Equal("Name2Name2", te.txtEditor.Text)
                        Assert.True(te.txtEditor.ReadOnly)
                        Assert.False(te.cmFields.Enabled OrElse te.btnPaste.Enabled OrElse Field(te, "_btnSave").Enabled OrElse te.btnSpell.Enabled)
                        te.Close()
                    End Sub)
                Click(f, "Preview_Click")
                Check()
                ' One prompt comes from each of the two closes inside the editor.
                Assert.Equal({"Save changes?", "Save changes?"}, Said)
            End Sub)
    End Sub
End Class
