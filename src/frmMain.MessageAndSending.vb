' Runs the message and sending steps of a multi-tab form. The three confirm buttons each check
' their tab, set a progress indicator to 100, raise one of bAddresses, bMessage or bSettings and
' call SetButtons, so Start is enabled only once all three are set. cmdOpen_Click loads a message
' file into RTB or txtMessage. cmdStart_Click walks DataGrid from iRow, merges each row's cell
' values into the body with Merge, adds per-row files from ChkForAttach and hands each message to
' SendEMail. The Pause and Stop handlers only set gbPaused, bStop and iRow, which the send loop
' reads between rows, so a paused run can resume where it left off.
Imports DevComponents.DotNetBar
Imports System.IO

Partial Public Class frmMain
    Inherits DevComponents.DotNetBar.Metro.MetroForm


    ''' <summary>
    ''' Accepts the message tab only when the subject is not blank and the body for the chosen
    ''' format is not empty. The HTML document text is compared untrimmed, while the plain text is
    ''' trimmed first.
    ''' </summary>
    Private Sub btnMsgOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMsgOk.Click
        Dim bResult As Boolean = True

        Try
            bResult = txtSubject.Text.Trim <> ""
            If bResult Then
                If radHTML.Checked Then
                    bResult = RTB.DocumentText <> ""
                Else
                    bResult = txtMessage.Text.Trim <> ""
                End If
            End If
            If bResult Then
                ' Marks the message step done and moves to the settings tab. Any exception is
                ' swallowed, which leaves the flags set as far as the steps got.
                chkMessage.Value = 100
                bMessage = True
                SetButtons()
                tpSettings.Enabled = True
                TabControl1.SelectedTab = tabSettings
            Else
                Flash("Subject/Message is blank!")
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Needs a loaded list and a chosen email column. giEmail is -1 while no email column is
    ''' selected.
    ''' </summary>
    Private Sub btnAddOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddOk.Click
        Dim bResult As Boolean = True

        bResult = DataGrid.RowCount > 0
        If bResult Then
            bResult = giEmail <> -1
        End If
        If bResult Then
            Try
                chkAddresses.Value = 100
                bAddresses = True
                SetButtons()
                TabControl1.SelectedTab = tabMessage
                tpMessage.Enabled = True
                ' One row is left out of the total, matching the trailing new-row placeholder that
                ' the send loop skips. For example, 11 grid rows give a total of 10.
                oTotalMsg.Value = DataGrid.RowCount - 1
            Catch ex As Exception

            End Try
        Else
            Flash("No list loaded or no Email column selected!")
        End If
    End Sub

    ''' <summary>
    ''' With password authentication chosen, both username and password must be non-blank. Otherwise
    ''' the settings step is accepted with no checks.
    ''' </summary>
    Private Sub btnSettingsOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSettingsOk.Click
        Dim bResult As Boolean = True

        If radPassword.Checked Then
            bResult = txtPassword.Text.Trim <> "" And txtUsername.Text.Trim <> ""
            If bResult = False Then Flash("Username and Password required.")
        End If

        If bResult Then

            Try
                chkSettings.Value = 100
                bSettings = True
                SetButtons()
                tpSend.Enabled = True
                TabControl1.SelectedTab = tabSend
                ShowMessage("")
            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Adds one chosen file to the fixed attachment list and remembers its folder in gsLastDir for
    ''' the next dialog. A file that IsFileOpen reports as open is refused.
    ''' </summary>
    Private Sub cmdAddAttachment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddAttachment.Click

        Try


            If gsLastDir = "" Then
                oFD.InitialDirectory = gsMyDocuments
            Else
                oFD.InitialDirectory = gsLastDir
            End If
            oFD.FileName = ""
            oFD.Filter = "All Files (*.*)|*.*"

            If oFD.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
                gsLastDir = IO.Path.GetDirectoryName(oFD.FileName)
                If Not IsFileOpen(oFD.FileName) Then
                    cboAttachments.Items.Add(oFD.FileName)
                    ' The selection goes back to the first entry, not to the file just added.
                    cboAttachments.SelectedIndex = 0
                Else
                    ErrorMsg("File is open in another program!")
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Removes the selected attachment after confirmation. With no selection, SelectedIndex is -1
    ''' and RemoveAt throws, which the empty Catch absorbs.
    ''' </summary>
    Private Sub cmdDeleteAttachment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeleteAttachment.Click
        If YesNo("Delete attachment?") = Windows.Forms.DialogResult.Yes Then
            Try
                If cboAttachments.Items.Count > 0 Then
                    cboAttachments.Items.RemoveAt(cboAttachments.SelectedIndex)
                End If
                ' Setting index 0 on a list that is now empty throws, and that is swallowed too,
                ' so deleting the last entry leaves the box empty.
                cboAttachments.SelectedIndex = 0
            Catch ex As Exception

            End Try
            cboAttachments.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Start is enabled only after all three steps (list, message, settings) have been confirmed,
    ''' and never while a send loop runs.
    ''' </summary>
    Private Sub SetButtons()
        btnStart.Enabled = bSettings And bMessage And bAddresses And Not bSending
    End Sub


    ''' <summary>
    ''' Loads a message file into the HTML viewer or the text box, depending on radHTML. In auto
    ''' mode (gbAuto) no dialog is shown, and the path already in lblFileName is used.
    ''' </summary>
    Public Sub cmdOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOpen.Click
        Dim sFilter As String
        Try

            If radHTML.Checked Then
                sFilter = "html files (*.htm)|*.htm|All files (*.*)|*.*"
            Else
                sFilter = "text files (*.txt)|*.txt|All files (*.*)|*.*"
            End If

            If gbAuto = False Then
                oFD.Filter = sFilter
                If gsLastDir = "" Then
                    oFD.InitialDirectory = gsMyDocuments
                Else
                    oFD.InitialDirectory = gsLastDir
                End If
                oFD.FileName = ""
                ' The dialog result is not checked. Cancel leaves FileName as the empty string set
                ' above, so the If below does nothing.
                oFD.ShowDialog()
            Else
                oFD.FileName = lblFileName.Text
            End If
            If oFD.FileName <> "" Then
                ' While bReadDef is set, the file's folder is not stored as the last directory.
                If bReadDef = False Then
                    gsLastDir = IO.Path.GetDirectoryName(oFD.FileName)
                End If
                If Not IsFileOpen(oFD.FileName) Then
                    btnCloseMsg.Enabled = True
                    lblFileName.Text = oFD.FileName
                    ' The whole file is read as text. It is kept in sText as well as in the
                    ' display control.
                    Dim ObjReader As New StreamReader(oFD.FileName)
                    Dim sFile As String = ObjReader.ReadToEnd()
                    ObjReader.Close()
                    cmdEdit.Enabled = True
                    If radHTML.Checked Then
                        RTB.DocumentText = sFile
                        ' For HTML, the subject comes from the document's title element when it
                        ' has one. Otherwise GetTitle returns the current subject unchanged.
                        txtSubject.Text = GetTitle(sFile)
                    Else
                        txtMessage.Text = sFile
                    End If
                    sText = sFile
                    cmdPreview.Enabled = True
                    cmdEdit.Enabled = True
                    frmEditor.Editor._filename = oFD.FileName
                    txtSubject.Focus()
                Else
                    ErrorMsg("File is open in another program!")
                End If
            End If
        Catch ex As Exception
            ' A failed load undoes the message step, so Start stays off until a message is
            ' confirmed again. In auto mode the error is logged and gbAutoError is raised.
            chkMessage.Value = 0
            bMessage = False
            btnStart.Enabled = False
            If gbAuto Then
                WriteToLog("Error loading message:  " & ex.Message)
                gbAutoError = True
            End If
            If bReadDef Then ErrMsg("Error opening message file!")
        End Try
    End Sub

    ''' <summary>
    ''' Returns the text between upper-case TITLE tags. The search is case-sensitive, so lower-case
    ''' tags or no tags fall back to the current subject.
    ''' </summary>
    Private Function GetTitle(ByVal sDoc As String) As String
        Dim sTitle As String = ""
        Try
            sTitle = sDoc
            If sTitle.IndexOf("<TITLE>") <> -1 Then
                ' For "<HTML><TITLE>Hi</TITLE>", the first Substring keeps "<HTML><TITLE>Hi" and
                ' the second skips past the 7-character opening tag, giving "Hi".
                sTitle = sTitle.Substring(0, sTitle.IndexOf("</TITLE>"))
                sTitle = sTitle.Substring(sTitle.IndexOf("<TITLE>") + 7)
            Else
                sTitle = txtSubject.Text
            End If
        Catch ex As Exception
            ' A title that is opened and never closed counts as no title.
            sTitle = txtSubject.Text
        End Try
        Return sTitle
    End Function

    ''' <summary>
    ''' One handler starts a fresh run, resumes after Pause (gbPaused), and runs unattended when
    ''' gbAuto is set. Rows are sent from iRow to the end of DataGrid.
    ''' </summary>
    Public Sub cmdStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStart.Click
        Dim iGridRow As Integer
        Dim i As Integer
        Dim iMod As Integer
        Dim iCount As Integer = 0
        Dim bIsError As Boolean = False
        Dim iWait As Integer
        Dim iNewWait As Integer
        Dim sBody As String
        Dim sAttachments As String = ""
        Dim sPlainTextBody As String
        Dim ex As Exception
        Dim sAttach As String

        ' A fresh interactive run sorts the list by email, offers to clear the log, snapshots the
        ' grid with CloneGrid and resets the error counters. A resume skips all of this and keeps
        ' the counters.
        If Not gbPaused And Not gbAuto Then

            DataGrid.Sort(DataGrid.Columns(giEmail), System.ComponentModel.ListSortDirection.Ascending)

            If LogGrid.RowCount > 0 Then
                'there are log entries - ask user what to do with them
                Select Case YesNo("Clear Program Log?")
                    Case Windows.Forms.DialogResult.Yes
                        LogGrid.Rows.Clear()
                    ' Cancel on the log prompt aborts the start before any run state is changed.
                    Case Windows.Forms.DialogResult.Cancel
                        Exit Sub
                End Select
            End If
            CloneGrid(DataGrid)

            oErrors.Value = 0
            gbError = False
        End If

        If gbAuto Then
            ' Auto runs never take the interactive branch above, so they snapshot the grid here on
            ' every call.
            CloneGrid(DataGrid)
        End If

        btnPause.Enabled = True
        btnStop.Enabled = True
        ' Start stays off until this loop ends, so a click during the batch wait can't start a
        ' second loop inside this one.
        btnStart.Enabled = False
        ' bSending also feeds SetButtons, so confirming a tab during the run cannot turn Start
        ' back on.
        bSending = True
        If gbAuto = False Then
            ' The progress counter starts from iRow, so after a resume it still includes the rows
            ' already handled.
            oCounter.Value = iRow
            btnErrorRows.Enabled = False
            lblMessage.Text = ""
            gbTestMessage = False

        End If

        Try
            If gbPaused = False Then
                ' AddHistory is called only when a run starts, not when a paused run resumes.
                AddHistory()
            End If

            ' Joins the fixed attachments with semicolons, then drops the trailing one. For
            ' example, files a and b give "a;b".
            If cboAttachments.Items.Count > 0 Then
                For i = 0 To cboAttachments.Items.Count - 1
                    sAttachments += cboAttachments.Items(i).ToString & ";"
                Next
                sAttachments = sAttachments.Substring(0, sAttachments.Length - 1)
            End If
            BalloonTip1.Enabled = False
            bIsError = False

            gbPaused = False
            bStop = False
            'number delimited
            ' With nothing chosen, the same entries as Save Settings and DoWait are used.
            If cboBatch.SelectedIndex < 0 Then cboBatch.SelectedIndex = 3
            If cboWait.SelectedIndex < 0 Then cboWait.SelectedIndex = 1
            ' iMod is the number of sent messages after which DoWait is called. iWait turns the
            ' chosen seconds into milliseconds, so 5 gives 5000.
            iMod = CInt(cboBatch.SelectedItem.ToString())
            iNewWait = CInt(cboWait.SelectedItem.ToString())
            iWait = iNewWait * 1000
            ' Hidden rows are skipped completely, and the new-row placeholder is never sent.
            For iGridRow = iRow To DataGrid.Rows.Count - 1
                If DataGrid.Rows(iGridRow).Visible Then
                    If Not String.IsNullOrEmpty(DataGrid.Item(giEmail, iGridRow).Value) And Not DataGrid.Rows(iGridRow).IsNewRow Then
                        Try
                            If radHTML.Checked Then
                                ' HTML mode merges both the markup and the page's inner text,
                                ' which gives SendEMail an HTML body and a plain-text alternative.
                                ' Text mode passes an empty plain-text part.
                                sBody = Merge(iGridRow, Me.RTB.DocumentText)
                                sPlainTextBody = Merge(iGridRow, Me.RTB.Document.Body.InnerText)
                                ' In demo mode a notice paragraph is placed before the upper-case
                                ' closing body tag. In text mode it is appended as extra lines.
                                If bIsDemo Then
                                    sBody = sBody.Replace("</BODY>", "<P>Sent using DraviVel ezMailer Version 2.10 Trial Edition</P></BODY>")
                                End If
                            Else
                                sBody = Merge(iGridRow, Me.txtMessage.Text)
                                If bIsDemo Then
                                    sBody += ControlChars.CrLf
                                    sBody += "Sent using DraviVel ezMailer Version 2.10 Trial Edition"
                                    sBody += ControlChars.CrLf
                                End If
                                sPlainTextBody = ""
                            End If

                            sAttach = ""
                            ' Reset for every row, otherwise one missing file would block every
                            ' later row, and every row of a later list without an ATTACH column.
                            bAttachNotFound = False
                            ' iAttach is -1 when the list has no attachment column. Otherwise the
                            ' row's file is appended to the fixed list: "a;b" plus row file c
                            ' gives "a;b;c".
                            If iAttach <> -1 Then
                                sAttach = ChkForAttach(iGridRow)
                            End If

                            ' A row whose attachment file is missing is not sent. ChkForAttach has
                            ' already counted it as an error and as handled.
                            If Not bAttachNotFound Then
                                SendEMail(DataGrid.Rows(iGridRow).Cells(giEmail).Value.ToString, "", txtSubject.Text, sBody, sAttachments & sAttach, sPlainTextBody)
                                iCount += 1
                                ' iRow advances only for rows that are sent. The Pause branch
                                ' below overwrites it with the exact next row.
                                iRow += 1
                                If Not gbAuto Then
                                    ' Counts each handled row, as the skipped rows do below.
                                    oCounter.Value += 1
                                    If oTotalMsg.Value > 0 Then
                                        oTotalMsg.Value -= 1
                                    End If
                                End If

                                ' With chkSMTPWait checked, this polls gbMsgSent every 200 ms. It
                                ' gives up once i passes 50, which is 51 polls or about 10.2
                                ' seconds, logs a timeout for the row and marks the run as having
                                ' errors.
                                i = 0
                                If chkSMTPWait.Checked Then
                                    Do While gbMsgSent = False
                                        If gbMsgSent = True Then
                                            Exit Do
                                        End If
                                        Wait(200, False)
                                        i += 1
                                        If i > 50 Then
                                            If gbAuto Then
                                                WriteToLog("Timed Out Waiting for SMTP Server Response" & DataGrid.Rows(iGridRow).Cells(giEmail).Value.ToString)
                                            Else
                                                WriteToErrorLog(DataGrid.Rows(iGridRow).Cells(giEmail).Value.ToString, DataGrid, "ERROR:  Timed out waiting for SMTP Server Response")
                                            End If
                                            bIsError = True
                                            Exit Do
                                        End If
                                    Loop
                                End If
                            End If
                        Catch ex
                            ' Any failure while merging or sending one row is logged, and the loop
                            ' goes on to the next row.
                            WriteToLog("Error:  " & DataGrid.Rows(iGridRow).Cells(giEmail).Value.ToString & " - " & ex.Message)
                            bIsError = True
                        End Try
                    Else
                        'error
                        If Not DataGrid.Rows(iGridRow).IsNewRow Then
                            ' VB sizes arrays by upper bound, so this has ColumnCount+1 slots.
                            ' After the loop, i equals ColumnCount, so with 3 columns, slots 0 to
                            ' 2 hold cells and slot 3 holds the error text.
                            Dim sLogLine(DataGrid.ColumnCount) As String
                            For i = 0 To DataGrid.ColumnCount - 1
                                sLogLine(i) = DataGrid.Rows(iGridRow).Cells(i).Value
                            Next
                            sLogLine(i) = "ERROR:  Blank E-Mail Address"
                            If Not gbAuto Then
                                LogGrid.Rows.Add(sLogLine)
                                oErrors.Value += 1
                                oCounter.Value += 1
                                If oTotalMsg.Value > 0 Then
                                    oTotalMsg.Value -= 1
                                End If
                            Else
                                ' Auto mode writes to the text log instead of LogGrid, so the row
                                ' is flattened into one space-separated line.
                                Dim sText As String = ""
                                For i = 0 To sLogLine.Length - 1
                                    sText += sLogLine(i) & " "
                                Next
                                WriteToLog(sText)
                            End If
                            bIsError = True
                        End If
                    End If
                End If

                ' Pause and Stop are checked between rows only, so the current message always
                ' finishes first. Pause sets iRow to the row after this one for the resume. Stop
                ' sets it back to 0, as a row sent after the Stop click has counted it on.
                If gbPaused = True Then
                    iRow = iGridRow + 1
                    Exit For
                End If
                If bStop Then
                    bStop = False
                    iRow = 0
                    Exit For
                End If
                ' Only sent messages raise iCount. With a batch of 50, DoWait runs after the 50th,
                ' 100th and so on, and rows skipped for a blank address or a missing file do not
                ' count.
                If iCount = iMod Then
                    DoWait()
                    iCount = 0
                End If
            Next
            ' After a normal end, the For variable is one past the last index, which equals
            ' RowCount. Pause or Stop leave it lower, so the summary appears only for a completed
            ' run.
            If iGridRow >= DataGrid.RowCount Then
                iRow = 0
                btnPause.Enabled = False
                btnStop.Enabled = False
                If gbAuto = False Then
                    Wait(1000, False)
                    WriteToLog("Finished - " & oCounter.Value & " Sent, " & oErrors.Value & " Errors")
                    ' bIsError covers failures seen in this loop, and gbError is also raised by
                    ' ChkForAttach. Either one enables btnErrorRows.
                    If bIsError Or gbError = True Then
                        info("Finished - Error(s) occurred" & ControlChars.NewLine & "please check Program Log!", False)
                        btnErrorRows.Enabled = True
                    Else
                        info("Finished - " & oCounter.Value & " Sent", False)
                    End If
                    BalloonTip1.Enabled = True
                End If

            End If
        Catch ex
            ' Outside auto mode, an error here is dropped without a message. Either way, bSending
            ' is cleared and Start is enabled again below.
            If gbAuto Then
                WriteToLog("SEND ERROR:  " & ex.Message & ex.StackTrace)
            End If
        End Try
        ' Runs whether the loop finished, paused, stopped or failed.
        bSending = False
        btnStart.Enabled = True
    End Sub

    ''' <summary>
    ''' Reads the row's attachment path from column iAttach. An existing file is returned with a
    ''' leading semicolon when the fixed list is non-empty, so it can be appended to that list. A
    ''' missing file is logged, counted as an error and as handled, and flagged through
    ''' bAttachNotFound. A cell with no value makes ToString throw, and the Catch then returns ""
    ''' without setting the flag.
    ''' </summary>
    Private Function ChkForAttach(ByVal iRow As Integer) As String
        Dim rv As String = ""

        Try
            rv = DataGrid.Rows(iRow).Cells(iAttach).Value.ToString
            If IO.File.Exists(rv) Then
                If cboAttachments.Items.Count > 0 Then
                    rv = ";" & rv
                End If
            Else
                WriteToErrorLog(DataGrid.Rows(iRow).Cells(giEmail).Value.ToString, DataGrid, "ERROR:  Attachment not found!")
                bAttachNotFound = True
                gbError = True
                oErrors.Value += 1
                oCounter.Value += 1
                If oTotalMsg.Value > 0 Then
                    oTotalMsg.Value -= 1
                End If
                rv = ""
            End If
        Catch ex As Exception

        End Try

        Return rv
    End Function

    ''' <summary>
    ''' Replaces each %Header% placeholder with that row's cell text, going through the columns in
    ''' order. With header Name and cell Ann, "Hi %Name%" becomes "Hi Ann". A cell with no value
    ''' throws, and the text merged so far is returned.
    ''' </summary>
    Private Function Merge(ByVal iRow As Integer, ByVal sBody As String) As String
        Dim rv As String = sBody
        Dim i As Integer
        Try
            For i = 0 To DataGrid.ColumnCount - 1
                rv = rv.Replace("%" & DataGrid.Columns(i).HeaderText & "%", DataGrid.Rows(iRow).Cells(i).Value.ToString)
            Next
        Catch ex As Exception

        End Try
        Return rv
    End Function

    Private Sub cmdClearLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearLog.Click
        If YesNo("Clear the log?") = Windows.Forms.DialogResult.Yes Then
            LogGrid.Rows.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Saves the settings under a name, asking for one through frmInputBox when txtSetName is
    ''' blank. A blank answer ends the save.
    ''' </summary>
    Private Sub btnSaveSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveSettings.Click
        Dim bResult As Boolean = True
        ' Read before anything changes, so the mode used below is the one in effect when the
        ' button was clicked.
        Dim bIsEdit As Boolean = radEditSettings.Checked
        If txtSetName.Text.Trim = "" Then
            Dim OInB As New frmInputBox
            OInB.LabelX1.Text = "Enter a name for these settings:"
            OInB.ShowDialog()
            If OInB.txtSetName.Text.Trim <> "" Then
                txtSetName.Text = OInB.txtSetName.Text
            Else
                'exit code here
                Exit Sub
            End If
        End If
        If radPassword.Checked Then
            If (txtPassword.Text.Trim = "" Or txtUsername.Text.Trim = "") Then
                bResult = False
                Flash("Username and Password required!")
            End If
        End If
        If bResult Then
            bResult = txtSetName.Text <> ""
            If bResult = False Then Flash("Set name is blank!")
        End If
        If bResult Then
            'need to make sure batch size and wait have a value then we can call below settings...
            If cboBatch.SelectedIndex < 0 Then cboBatch.SelectedIndex = 3
            If cboWait.SelectedIndex < 0 Then cboWait.SelectedIndex = 1

            If txtSetName.Text = "" Then txtSetName.Text = cboSettings.Text
            Try
                ' radEditSettings picks between updating an existing set and saving a new one.
                ' After the first successful save, later saves edit that set.
                If bIsEdit Then
                    bResult = EditSettings(txtSetName.Text)
                Else
                    bResult = SaveSettings(txtSetName.Text)
                End If
                If bResult Then
                    radEditSettings.Checked = True
                    Saved()
                End If
            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Only sets gbPaused. The running loop sees it after the current row, stores the next row in
    ''' iRow and exits, and the next Start click resumes there without sorting or resetting
    ''' counters.
    ''' </summary>
    Private Sub cmdPause_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPause.Click
        Try
            Me.Cursor = Cursors.Default
            info("Paused - Click Start to resume or stop to cancel!", False)
            BalloonTip1.Enabled = False
            gbPaused = True
            lblMessage.Text = "Paused - press Start to resume or Stop to cancel..."
            Me.Refresh()
            ' Keeps the balloon tip off for half a second after the pause notice.
            Wait(500, False)
            BalloonTip1.Enabled = True
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Sets bStop and resets iRow at once. The loop sees bStop after the current row and clears it.
    ''' If no run is active, cmdStart_Click clears bStop when the next run begins.
    ''' </summary>
    Private Sub cmdStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStop.Click
        Try
            Me.Cursor = Cursors.Default
            BalloonTip1.Enabled = False
            bStop = True
            lblMessage.Text = ""
            iRow = 0
            btnPause.Enabled = False
            btnStop.Enabled = False
            BalloonTip1.Enabled = True
        Catch ex As Exception

        End Try

    End Sub


    ''' <summary>
    ''' Sends one fixed test message to the address in txtFrom. Only SmtpException is caught by this
    ''' handler.
    ''' </summary>
    Private Sub cmdSendTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSendTest.Click
        'sends single mail using default/entries settings
        Dim bResult As Boolean = True

        Try
            If radPassword.Checked Then
                If (txtPassword.Text.Trim = "" Or txtUsername.Text.Trim = "") Then
                    Flash("Username and Password required!")
                    bResult = False
                End If
            End If
            If bResult = True Then
                ' Marks this as a test send. Interactive runs of cmdStart_Click clear the flag
                ' again.
                gbTestMessage = True
                Me.Cursor = Cursors.WaitCursor
                lblMessage.Text = "Waiting for SMTP server to respond..."
                SB.Refresh()
                gbError = False
                SendEMail(txtFrom.Text, "", "ezMailer Test Message", "This message sent to you by ezMailer.", "", "")
                ' The wait is unconditional, unlike the polling in cmdStart_Click, so the check
                ' below always comes 10 seconds after the send.
                Wait(10000, False)

                If gbMsgSent = False Then
                    ErrorMsg("Timed out waiting for SMTP host response." & ControlChars.CrLf & "Please verify SMTP Host entry and try again.")
                    gbError = True
                End If
                Me.Cursor = Cursors.Default
                lblMessage.Text = ""
                SB.Refresh()
                ' gbError is cleared before the send and can be set by the timeout check above.
                If Not gbError Then
                    info("Message sent to " & txtFrom.Text, False)
                Else
                    ErrorMsg("Error sending test message - please check program log for details!")
                End If
            End If
        Catch ex As System.Net.Mail.SmtpException

        End Try

    End Sub

    ''' <summary>
    ''' Opens the HTML or text editor as a modal dialog the size of this form and passes in the
    ''' current body. Nothing is read back here after the dialog closes.
    ''' </summary>
    Private Sub Edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEdit.Click
        Dim OEditor As frmEditor
        Dim OEditText As frmTextEditor

        Try

            If radHTML.Checked Then
                OEditor = New frmEditor
                With OEditor
                    .bIsNew = False
                    .Width = Me.Width
                    .Height = Me.Height
                    .WindowState = FormWindowState.Normal
                    .sHTML = RTB.DocumentText
                    .ShowDialog()
                End With
            Else
                OEditText = New frmTextEditor
                With OEditText
                    .sText = txtMessage.Text
                    .bIsNew = False
                    .Width = Me.Width
                    .Height = Me.Height
                    .WindowState = FormWindowState.Normal
                    .ShowDialog()
                End With
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Shows the body merged with the grid's current row, so placeholders appear as they would for
    ''' that recipient. An empty body is refused. The HTML check trims the text here, unlike
    ''' btnMsgOk_Click.
    ''' </summary>
    Private Sub Preview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPreview.Click
        Dim OEditor As frmEditor
        Dim OEditText As frmTextEditor
        Dim bResult = True

        If radHTML.Checked Then
            bResult = RTB.DocumentText.Trim <> ""
        Else
            bResult = txtMessage.Text.Trim <> ""
        End If
        If bResult Then
            Try
                If radHTML.Checked Then
                    OEditor = New frmEditor
                    With OEditor
                        .bIsNew = False
                        .bPreview = True
                        ' With no rows, no list is loaded, and the unmerged HTML is shown instead.
                        If DataGrid.RowCount <> 0 Then
                            .sHTML = Merge(DataGrid.CurrentRow.Index, RTB.DocumentText)
                        Else
                            .sHTML = RTB.DocumentText
                        End If
                        .ShowDialog()
                    End With
                Else
                    OEditText = New frmTextEditor
                    With OEditText
                        ' As for HTML, a message with no list loaded is shown unmerged.
                        If DataGrid.RowCount <> 0 Then
                            .sText = Merge(DataGrid.CurrentRow.Index, txtMessage.Text)
                        Else
                            .sText = txtMessage.Text
                        End If
                        .bPreview = True
                        .ShowDialog()
                    End With
                End If
            Catch ex As Exception

            End Try
        Else
            ErrorMsg("No message body! - Please load existing message or" & ControlChars.NewLine & "create a new one.")
        End If
    End Sub

    ''' <summary>
    ''' bPassHide holds the current masking state. Each click flips it, swaps the icon and switches
    ''' masking between none (NullChar) and '*'.
    ''' </summary>
    Private Sub txtPassword_ButtonCustomClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPassword.ButtonCustomClick
        Try
            If bPassHide Then
                txtPassword.ButtonCustom.Image = My.Resources.lock.ToBitmap
                bPassHide = False
                txtPassword.PasswordChar = ControlChars.NullChar
            Else
                txtPassword.ButtonCustom.Image = My.Resources.unlock.ToBitmap
                bPassHide = True
                txtPassword.PasswordChar = "*"c
            End If
        Catch ex As Exception

        End Try

    End Sub

End Class
