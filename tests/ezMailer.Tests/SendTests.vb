''' <summary>The Send tab: a run, pause / resume / stop, definitions and the unattended start.</summary>
Public Class SendTests
    ''' <summary>A window with a list, a text message and this machine's SMTP server, ready to Start.</summary>
    Private Shared Function Ready(f As frmMain, list As String) As frmMain
        ' Each tab is confirmed in turn: the list, then the message, then the SMTP settings. This
        ' leaves the window on the Send tab, ready for cmdStart_Click.
        AddressTests.Open(f, list)
        Click(f, "btnAddOk_Click")
        f.radText.Checked = True
        f.txtSubject.Text = "Hello"
        f.txtMessage.Text = "Dear %Name%,"
        Click(f, "btnMsgOk_Click")
        UseIn(f)
        Click(f, "btnSettingsOk_Click")
        Return f
    End Function

    <Fact>
    Public Sub Start_SendsOneMergedMailPerRecipient_LogsFailures_AddsHistory()
        Dim fixedFile = MakeFile("fixed.txt", "fixed part")
        Dim rowFile = MakeFile("row.txt", "row part")
        ' There are four rows: Ann with her own file, Bob with no address, Cid with his file, and
        ' Dan with a file path that does not exist.
        Dim list = MakeFile("list.csv", "Name,EMail,ATTACH", "Ann,ann@send.test," & rowFile, "Bob,,", "Cid,cid@send.test," & rowFile, "Dan,dan@send.test,/no/such/file.pdf")
        Run(Sub()
                ' A fresh database, so the single history row checked below comes from this run.
                NewDatabase()
                Dim f = Ready(MainWindow(), list)
                ' A fixed attachment goes with every mail, alongside each row's ATTACH file, as
                ' the two filename checks show.
                f.cboAttachments.Items.Add(fixedFile)
                f.chkRead.Checked = True
                ' Both the batch and the wait lists are left with no selection. The run still
                ' completes.
                f.cboBatch.SelectedIndex = -1
                f.cboWait.SelectedIndex = -1
                Click(f, "cmdStart_Click")
                ' MailsTo is called without wait, so the mails must already have reached the
                ' server by the time cmdStart_Click returns.
                Dim ann = MailsTo("ann@send.test")
                Assert.Single(ann)
                Assert.Contains("Dear Ann,", ann(0))
                Assert.Contains("Trial Edition", ann(0))
                Assert.Contains("Disposition-Notification-To: <sender@ezmailer.test>", ann(0))
                Assert.Contains("filename=fixed.txt", ann(0).Replace("""", ""))
                Assert.Contains("filename=row.txt", ann(0).Replace("""", ""))
                Assert.Single(MailsTo("cid@send.test"))
                Assert.Empty(MailsTo("dan@send.test"))
                ' Column 3 of each log row holds that row's result.
                Dim log = Enumerable.Range(0, f.LogGrid.RowCount).Select(Function(r) CStr(f.LogGrid.Rows(r).Cells(3).Value)).ToList()
                Assert.Contains("ERROR:  Blank E-Mail Address", log)
                Assert.Contains("ERROR:  Attachment not found!", log)
                ' Only Ann and Cid are sent. Bob fails for the blank address and Dan for the
                ' missing attachment.
                Assert.Equal(2, log.Where(Function(s) s = "Sent").Count())
                ' The counter counts all four rows, including the ones that failed.
                Assert.Equal(4.0, Field(f, "oCounter").Value)
                ' The grid's blank new-row line is not counted when users may add rows.
                Assert.Equal(1, f.HistoryGrid.RowCount - If(f.HistoryGrid.AllowUserToAddRows, 1, 0))
                Assert.Contains("Finished - Error(s) occurred" & vbCrLf & "please check Program Log!", Said)
                AddressTests.Open(f, MakeFile("plain.csv", "Name,EMail", "Eve,eve@send.test")) ' no ATTACH, after a last row without its file
                Click(f, "cmdStart_Click")
                Assert.Single(MailsTo("eve@send.test", wait:=True))
            End Sub)
    End Sub

    <Fact>
    Public Sub PauseKeepsThePlaceForResume_StopStartsOver()
        Dim file = MakeFile("row.txt", "row part")
        Dim list = MakeFile("list.csv", "Name,EMail,ATTACH", "Ann,ann@pause.test,/no/such/file.pdf", "Bob,bob@pause.test," & file, "Cid,cid@pause.test," & file, "Dan,dan@pause.test," & file)
        Run(Sub()
                Dim f = Ready(MainWindow(), list)
                Dim startDuringRun As Boolean = True
                ' A 1 ms timer fires from the message loop while cmdStart_Click is still running
                ' the run. The click therefore lands in the middle of the run, and startDuringRun
                ' records whether Start was enabled at that moment.
                Dim press = Sub(handler As String)
                                Dim t As New Timer With {.Interval = 1}
                                AddHandler t.Tick, Sub()
                                                       t.Stop()
                                                       startDuringRun = f.btnStart.Enabled
                                                       Click(f, handler)
                                                   End Sub
                                t.Start()
                            End Sub
                press("cmdPause_Click")
                Click(f, "cmdStart_Click")
                Assert.False(startDuringRun) ' no second run can start inside this one
                Assert.True(f.btnStart.Enabled)
                ' Ann fails and Bob is sent, and the pause holds the run at index 2, which is Cid.
                ' Cid has not been sent.
                Assert.Equal(2, f.iRow)
                Assert.Single(MailsTo("bob@pause.test", wait:=True))
                Assert.Empty(MailsTo("cid@pause.test"))
                press("cmdStop_Click")
                ' This Start resumes at Cid, then the queued Stop ends the run before Dan and
                ' resets the place to 0. Bob is not sent again.
                Click(f, "cmdStart_Click")
                Assert.Equal(0, f.iRow)
                Assert.Single(MailsTo("cid@pause.test", wait:=True))
                Assert.Single(MailsTo("bob@pause.test"))
                Assert.Empty(MailsTo("ann@pause.test").Concat(MailsTo("dan@pause.test")))
                ' All four rows are tried: three are sent and Ann fails.
                Click(f, "cmdStart_Click") ' a whole run whose only error is the missing attachment
                Assert.Contains("Finished - Error(s) occurred" & vbCrLf & "please check Program Log!", Said)
                Assert.True(f.btnErrorRows.Enabled)
                Dim errors = IO.Path.Combine(IO.Path.GetDirectoryName(list), "errors.txt")
                Files.Enqueue(errors)
                Click(f, "btnErrorRows_Click")
                ' Each failed row is written as its fields and its error, separated by tabs.
                Assert.Contains("Ann" & vbTab & "ann@pause.test" & vbTab & "/no/such/file.pdf" & vbTab & "ERROR:  Attachment not found!", IO.File.ReadAllLines(errors))
                AddressTests.Open(f, AddressTests.List("eleven.csv", 11)) ' batch 10, wait 10 s
                Click(f, "btnAddOk_Click")
                ' Index 1 of the wait list is the 10 s wait noted above.
                f.cboWait.SelectedIndex = 1
                Dim waits = 0
                Dim inWait As New Timer With {.Interval = 20}
                AddHandler inWait.Tick, Sub()
                                            ' Timer1 running at 1000 ms is taken as the batch
                                            ' countdown. Every time it is found, it is cut to 1
                                            ' ms, but only the first wait also stops the run.
                                            If Not f.Timer1.Enabled OrElse f.Timer1.Interval <> 1000 Then Return
                                            f.Timer1.Interval = 1 ' the countdown ends at once
                                            waits += 1
                                            If waits > 1 Then Return
                                            Click(f, "btnSettingsOk_Click") ' the way back to the Send tab
                                            startDuringRun = f.btnStart.Enabled
                                            Click(f, "cmdStop_Click")
                                        End Sub
                inWait.Start()
                Click(f, "cmdStart_Click") ' stopped in the batch wait: one more mail, then the stop
                Assert.False(startDuringRun)
                Said.Clear()
                Click(f, "cmdStart_Click") ' starts over from the first address
                inWait.Stop()
                ' The first run sends ten mails plus the one after the stop, which is all eleven,
                ' and the second run sends all eleven again. That gives each address exactly two
                ' mails.
                Assert.All(Enumerable.Range(1, 11), Sub(i) Assert.Equal(2, MailsTo("name" & i & "@ezmailer.test").Count))
                ' Said was cleared between the runs, so this is the second run's only Finished
                ' message.
                Assert.Equal({"Finished - 11 Sent"}, Said.Where(Function(s) s.StartsWith("Finished")))
            End Sub)
    End Sub

    <Fact>
    Public Sub Definition_SavedAndOpenedAgain_RestoresEverySetting()
        Dim list = AddressTests.List("list.csv", 2)
        Dim message = MakeFile("msg.txt", "Dear %Name%,")
        Dim attachment = MakeFile("a.txt", "a")
        Dim def = IO.Path.Combine(IO.Path.GetDirectoryName(list), "job.def")
        Run(Sub()
                Dim f = MainWindow()
                AddressTests.Open(f, list)
                f.radText.Checked = True
                Files.Enqueue(message)
                Click(f, "cmdOpen_Click")
                f.txtSubject.Text = "Subject line"
                f.cboAttachments.Items.Add(attachment)
                UseIn(f)
                f.radPassword.Checked = True
                f.txtUsername.Text = "user"
                f.txtPassword.Text = "pw"
                f.chkSSL.Checked = True
                ' These values differ from the ones MainWindow starts with, so restoring them can
                ' be seen.
                f.cboBatch.SelectedIndex = 2
                f.chkDelivery.Checked = True
                f.txtImageURL.Text = "http://img.ezmailer.test/"
                f.txtHTMLURL.Text = "http://guide.ezmailer.test/"
                Files.Enqueue(def)
                Click(f, "cmdSaveDef_Click")
                Assert.Contains("Saved...", Said)

                ' A fresh window, so every value checked below must come from the saved
                ' definition.
                f = MainWindow()
                Files.Enqueue(MakeFile("bad.def", "[Batch]", "SMTPWait=maybe"))
                Click(f, "btnOpenDef_Click") ' a definition that can't be read through ends nothing
                Files.Enqueue(def)
                Click(f, "btnOpenDef_Click")
                Assert.Equal("127.0.0.1", f.txtSMTP.Text)
                Assert.Equal({"http://img.ezmailer.test/", "http://guide.ezmailer.test/"}, {f.txtImageURL.Text, f.txtHTMLURL.Text})
                Assert.Equal(CStr(Port), f.txtPort.Text)
                Assert.Equal("user", f.txtUsername.Text)
                Assert.Equal("pw", f.txtPassword.Text)
                Assert.True(f.radPassword.Checked)
                Assert.True(f.chkSSL.Checked)
                Assert.Equal(2, f.cboBatch.SelectedIndex)
                Assert.True(f.chkSMTPWait.Checked)
                Assert.True(f.chkDelivery.Checked)
                ' Read receipt was never set, so it is restored as off.
                Assert.False(f.chkRead.Checked)
                Assert.True(f.radText.Checked)
                Assert.Equal("Subject line", f.txtSubject.Text)
                Assert.Equal(list, f.txtAddressFile.Text)
                Assert.Equal("2", f.txtRecords.Text)
                ' The trailing line feed comes from WriteAllLines in MakeFile.
                Assert.Equal("Dear %Name%," & vbLf, f.txtMessage.Text)
                Files.Enqueue(def)
                Click(f, "btnOpenDef_Click")
                ' Opening the same definition twice leaves one attachment entry, not two.
                Assert.Equal({attachment}, f.cboAttachments.Items.Cast(Of String))
                Assert.True(f.btnStart.Enabled)
                ' This keeps the dialog from asking or adding an extension, so the path stays
                ' exactly /dev/full. On Linux every write to that device fails with no space left.
                f.oSD.OverwritePrompt = False : f.oSD.AddExtension = False
                Files.Enqueue("/dev/full") ' a full disk
                Click(f, "cmdSaveDef_Click")
                Assert.Contains(Said, Function(s) s.StartsWith("Error saving definition"))
            End Sub)
    End Sub

    <Fact>
    Public Sub Unattended_RunsTheDefinitionSendsHtmlAndWritesItsLog()
        MailServer.Start()
        ' A private home folder. The program runs with HOME set to it, so it reads this database
        ' and writes its log here.
        Dim home = IO.Path.Combine(IO.Path.GetTempPath(), "home" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(IO.Path.Combine(home, ".config/DraviVel/ezMailer"))
        IO.Directory.CreateDirectory(IO.Path.Combine(home, "ezMailer"))
        MakeDatabase(IO.Path.Combine(home, ".config/DraviVel/ezMailer/ezMailer.db3"))
        Dim own = MakeFile("ann.txt", "for Ann") ' an ATTACH column: a row's file goes with its mail; Cal's is missing
        Dim list = MakeFile("list.csv", "Name,EMail,Attach", "Ann,ann@auto.test," & own, "Bob,bob@auto.test," & own, "Cal,cal@auto.test," & own & ".missing")
        Dim page = MakeFile("msg.htm", "<html><head><title>Auto</title></head><body><P>Dear %Name%, see &amp; read</P></body></html>")
        ' The definition is written as sections of key=value lines, naming this machine's server,
        ' the list and the HTML page.
        Dim def = MakeFile("job.def", "[EMail]", "From=auto@ezmailer.test", "Name=Auto", "SMTP=127.0.0.1", "Port=" & Port,
                           "Username=", "Password=", "SSL=0", "Authenticate=0", "[Batch]", "Size=0", "Wait=0", "SMTPWait=True",
                           "[Address List]", "File=" & list, "EMail=1", "[Message]", "Format=1", "File=" & page,
                           "Subject=""Auto""", "Attachments=", "Delivery=False", "NonDelivery=False", "Read=False")
        ' Runs the program under mono with the definition as its only argument and HOME replaced.
        ' It allows 180 s and returns the exit code.
        Dim start = Function(file As String) As Integer
                        Dim psi As New ProcessStartInfo("mono", """" & IO.Path.Combine(Bin, "ezMailer.exe") & """ """ & file & """") With {.UseShellExecute = False}
                        psi.EnvironmentVariables("HOME") = home
                        Using p = Process.Start(psi)
                            Assert.True(p.WaitForExit(180000))
                            Return p.ExitCode
                        End Using
                    End Function
        ' The run must exit with 0 and leave exactly one log. The log is deleted after reading, so
        ' the next call sees only its own.
        Dim unattended = Function(file As String) As String
                             Assert.Equal(0, start(file))
                             Dim logs = IO.Directory.GetFiles(IO.Path.Combine(home, "ezMailer"), "ezMailer*.log")
                             Assert.Single(logs)
                             Dim text = IO.File.ReadAllText(logs(0))
                             IO.File.Delete(logs(0))
                             Return text
                         End Function
        Assert.Contains("missing.def Not Found!", unattended(def & ".missing.def"))
        IO.Directory.Delete(IO.Path.Combine(home, "ezMailer"))
        Assert.Equal(0, start(def & ".missing.def")) ' no folder for the log: the run still ends in order
        IO.Directory.CreateDirectory(IO.Path.Combine(home, "ezMailer"))
        Dim log = unattended(def)
        ' Ann and Bob are sent. Cal's file is missing, so Cal gets no mail.
        Assert.Contains("Finished - 2 Emails sent.", log)
        Assert.Contains("Message Sent To:  ann@auto.test", log)
        Dim ann = MailsTo("ann@auto.test")
        Assert.Single(ann)
        Assert.Contains("name=ann.txt", ann(0))
        Assert.Empty(MailsTo("cal@auto.test"))
        Assert.Contains("content-type: text/html", ann(0))
        ' The page's &amp; appears in the mail both decoded and as the original HTML.
        Assert.Contains("Dear Ann, see & read", ann(0))
        ' A footer paragraph is added after the page's own content, just before the closing BODY
        ' tag.
        Assert.Contains("<P>Dear Ann, see &amp; read</P><P>Sent using DraviVel ezMailer Version 2.10 Trial Edition</P></BODY>", ann(0))
    End Sub
End Class
