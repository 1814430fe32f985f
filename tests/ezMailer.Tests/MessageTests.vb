''' <summary>The Message tab: new, open, edit and preview, attachments, close and Next.</summary>
Public Class MessageTests
    ''' <summary>
    ''' Forms that have already been given their action. The host's timer offers every open modal
    ''' form to OnDialog on each tick, so without this set a form that is still open would get its
    ''' action queued again on the next tick.
    ''' </summary>
    Private Shared ReadOnly seen As New HashSet(Of Form)
    ''' <summary>
    ''' The first exception thrown inside an action, held until Check reads it. The action runs
    ''' later from the message loop, not on the test's own call stack, so an assertion that fails
    ''' there would otherwise never reach the test.
    ''' </summary>
    Private Shared failure As Exception

    ''' <summary>Acts once, as a user would, on an open modal form of type T (or of the named type),
    ''' after the timer's tick, so that the dialogs it opens are answered too; a failed check
    ''' closes the form and is thrown by Check.</summary>
    Friend Shared Function Once(Of T As Form)(d As Form, act As Action(Of T), Optional name As String = Nothing) As Boolean
        ' Returns False for a form of another type, or of the right type but another runtime name.
        ' This lets tests chain several Once calls with OrElse, and name matches a form by its
        ' class name alone.
        If TypeOf d IsNot T OrElse (name IsNot Nothing AndAlso d.GetType().Name <> name) Then Return False
        ' A form already seen still returns True, so Answer leaves it alone while its queued
        ' action is pending or it is closing. Otherwise Answer could, for example, cancel it as an
        ' unknown dialog.
        If Not seen.Add(d) Then Return True
        d.BeginInvoke(New Action(
            Sub()
                Try
                    act(DirectCast(d, T))
                Catch ex As Exception
                    ' Only the earliest failure is kept and later ones are dropped. Closing the
                    ' form ends its ShowDialog, so the Click that opened it returns instead of
                    ' waiting for ever.
                    failure = If(failure, ex)
                    d.Close()
                End Try
            End Sub))
        Return True
    End Function

    ''' <summary>
    ''' Call this after the Click that showed the dialogs has returned. It clears the failure before
    ''' rethrowing, so one failure is never reported again by a later test, and the original
    ''' exception stays as the inner exception.
    ''' </summary>
    Friend Shared Sub Check()
        Dim ex = failure
        failure = Nothing
        If ex IsNot Nothing Then Throw New Exception(ex.Message, ex)
    End Sub

    ''' <summary>The box the HTML editor's body is typed in.</summary>
    Friend Shared Function Body(ed As frmEditor) As TextBox
        ' Single throws unless the editor holds exactly one TextBox.
        Return ed.Editor.Controls.OfType(Of TextBox).Single()
    End Function

    ''' <summary>A main window with a two-row list and an HTML message opened from a file.</summary>
    Friend Shared Function WithPage(page As String) As frmMain
        Dim f = MainWindow()
        AddressTests.Open(f, AddressTests.List("list.csv", 2))
        ' HTML must be chosen before Open, and the path is queued so that the file dialog the
        ' handler shows is answered with it.
        f.radHTML.Checked = True
        Files.Enqueue(page)
        Click(f, "cmdOpen_Click")
        Return f
    End Function

    Private Shared Function Page(body As String) As String
        ' The title "Offer" is what the Open tests expect to become the subject.
        Return MakeFile("msg.htm", "<HTML><HEAD><TITLE>Offer</TITLE></HEAD><BODY>" & body & "</BODY></HTML>")
    End Function

    <Fact>
    Public Sub New_HtmlNeedsASubjectAndOpensTheEditorOnAPageTitledWithIt_TextOpensTheTextEditor()
        Run(Sub()
                Dim f = MainWindow()
                f.radHTML.Checked = True
                Dim opened As New List(Of Form)
                ' Each editor records itself in opened. This shows both which editor each New
                ' opened and in what order: first the HTML editor, then the text editor.
                OnDialog = Function(d) Once(Of frmEditor)(d,
                    Sub(ed)
                        opened.Add(ed)
                        Assert.Equal("Spring news", ed.Editor.DocumentTitle)
                        Assert.Equal("", ed.Editor.BodyHtml)
                        ed.Close()
                    End Sub) OrElse Once(Of frmTextEditor)(d,
                    Sub(te)
                        opened.Add(te)
                        Assert.Equal("", te.txtEditor.Text)
                        te.Close()
                    End Sub)
                ' With no subject yet, New only shows the message and opens no editor.
                Click(f, "cmdNew_Click")
                Assert.Contains("Please enter the subject first.", Said)
                Assert.Empty(opened)
                f.txtSubject.Text = "Spring news"
                ' A question asked by this New is answered No, yet the HTML editor still opens, as
                ' opened(0) shows.
                Reply = "No"
                Click(f, "cmdNew_Click")
                f.radText.Checked = True
                Click(f, "cmdNew_Click")
                Check()
                Assert.IsType(Of frmEditor)(opened(0))
                Assert.IsType(Of frmTextEditor)(opened(1))
                ' Closing the new page's editor leaves the message page empty.
                Assert.Equal("", f.RTB.DocumentText)
            End Sub)
    End Sub

    <Fact>
    Public Sub Open_FillsThePageAndTheSubjectFromItsTitle_OrTheText_RefusesAFileOpenElsewhere()
        Dim html = Page("<P>Dear %Name%</P>")
        Dim text = MakeFile("msg.txt", "Dear %Name%")
        Run(Sub()
                Dim f = WithPage(html)
                ' The page holds the whole file as read, and the subject is taken from its TITLE
                ' element.
                Assert.Equal(IO.File.ReadAllText(html), f.RTB.DocumentText)
                Assert.Equal("Offer", f.txtSubject.Text)
                Assert.Equal(html, f.lblFileName.Text)
                Assert.True(f.cmdEdit.Enabled AndAlso f.cmdPreview.Enabled AndAlso f.btnCloseMsg.Enabled)
                f.radText.Checked = True
                ' With FileShare.None the program cannot open the file, so Open refuses it. The
                ' text box stays empty and the label still names the HTML file.
                Using lock As New IO.FileStream(text, IO.FileMode.Open, IO.FileAccess.ReadWrite, IO.FileShare.None)
                    Files.Enqueue(text)
                    Click(f, "cmdOpen_Click")
                End Using
                Assert.Contains("File is open in another program!", Said)
                Assert.Equal("", f.txtMessage.Text)
                Assert.Equal(html, f.lblFileName.Text)
                Files.Enqueue(text)
                Click(f, "cmdOpen_Click")
                ' MakeFile writes lines with WriteAllLines, so the text read back ends with a line
                ' feed: "Dear %Name%" plus vbLf.
                Assert.Equal("Dear %Name%" & vbLf, f.txtMessage.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub EditShowsThePageWithMergeFields_PreviewMergesTheCurrentRecipientReadOnly()
        Dim html = Page("<P>Dear %Name%</P>")
        Run(Sub()
                Dim f = WithPage(html)
                OnDialog = Function(d) Once(Of frmEditor)(d,
                    Sub(ed)
                        Assert.Equal("<P>Dear %Name%</P>", ed.Editor.BodyHtml)
                        ' The editor's context menu offers exactly these two merge fields, in this
                        ' order.
                        Assert.Equal({"%Name%", "%EMail%"}, ed.Editor.ContextMenuStrip.Items.Cast(Of ToolStripItem).Select(Function(i) i.Text))
                        ed.Editor.Exit.PerformClick()
                    End Sub)
                Click(f, "Edit_Click")
                ' Making the second row current makes the preview merge it, so %Name% becomes
                ' Name2.
                f.DataGrid.CurrentCell = f.DataGrid.Rows(1).Cells(0)
                OnDialog = Function(d) Once(Of frmEditor)(d,
                    Sub(ed)
                        Assert.Equal("<P>Dear Name2</P>", ed.Editor.BodyHtml)
                        Assert.True(Body(ed).ReadOnly)
                        ' The preview is read-only: saving, tables and spelling are all disabled.
                        Assert.False(ed.Editor.SaveNew.Enabled OrElse ed.btnTable.Enabled OrElse ed.btnSpell.Enabled)
                        ed.Close()
                    End Sub)
                Click(f, "Preview_Click")
                Check()
                Assert.Empty(Said)
                ' The preview shows no message and leaves the stored page unmerged.
                Assert.Equal(IO.File.ReadAllText(html), f.RTB.DocumentText)
            End Sub)
    End Sub

    <Fact>
    Public Sub Attachments_AddRefusesALockedFile_DeleteAsks()
        Dim a = MakeFile("a.pdf", "a")
        Dim b = MakeFile("b.pdf", "b")
        Run(Sub()
                Dim f = MainWindow()
                For Each path In {a, b}
                    Files.Enqueue(path)
                    Click(f, "cmdAddAttachment_Click")
                Next
                ' The third add is of a file already in the list, but the lock makes it fail with
                ' the "open elsewhere" message before anything else happens. The list stays {a,
                ' b}.
                Using lock As New IO.FileStream(a, IO.FileMode.Open, IO.FileAccess.ReadWrite, IO.FileShare.None)
                    Files.Enqueue(a)
                    Click(f, "cmdAddAttachment_Click")
                End Using
                Assert.Contains("File is open in another program!", Said)
                Assert.Equal({a, b}, f.cboAttachments.Items.Cast(Of String))
                f.cboAttachments.SelectedIndex = 1
                ' Delete asks first: a No keeps both entries, and a Yes removes the selected
                ' second entry, b.
                Reply = "No"
                Click(f, "cmdDeleteAttachment_Click")
                Assert.Equal(2, f.cboAttachments.Items.Count)
                Reply = "Yes"
                Click(f, "cmdDeleteAttachment_Click")
                Assert.Equal({a}, f.cboAttachments.Items.Cast(Of String))
            End Sub)
    End Sub

    <Fact>
    Public Sub CloseEmptiesTheMessage_NextRefusesABlankSubjectOrBody()
        Dim html = Page("<P>Hi</P>")
        Run(Sub()
                Dim f = WithPage(html)
                Click(f, "btnCloseMsg_Click")
                Assert.Equal({"", "", ""}, {f.RTB.DocumentText, f.txtSubject.Text, f.lblFileName.Text})
                Assert.False(f.btnCloseMsg.Enabled)
                f.txtSubject.Text = "Offer"
                ' The subject is set but there is no body, which gives the first blank message.
                Click(f, "btnMsgOk_Click")
                f.radText.Checked = True
                Files.Enqueue(MakeFile("msg.txt", "Hi"))
                ' A text file that is opened and then closed leaves no body, which gives the
                ' second blank message.
                Click(f, "cmdOpen_Click")
                Click(f, "btnCloseMsg_Click")
                f.txtSubject.Text = "Offer"
                Click(f, "btnMsgOk_Click")
                f.txtMessage.Text = "Hi"
                ' A subject of spaces alone counts as blank, which gives the third message. None
                ' of the three moves the tab.
                f.txtSubject.Text = "  "
                Click(f, "btnMsgOk_Click")
                Assert.Equal({"Subject/Message is blank!", "Subject/Message is blank!", "Subject/Message is blank!"}, Said)
                Assert.NotSame(f.tabSettings, f.TabControl1.SelectedTab)
                f.txtSubject.Text = "Offer"
                ' Only with both a subject and a body does Next move on to the Settings tab.
                Click(f, "btnMsgOk_Click")
                Assert.Same(f.tabSettings, f.TabControl1.SelectedTab)
            End Sub)
    End Sub
End Class
