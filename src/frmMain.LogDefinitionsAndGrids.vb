' Handles the main form's file and grid actions. It writes the log grid, or only its error rows,
' as tab-delimited text, and saves the send settings to a sectioned key=value definition file that
' ReadDef later reads back into the controls. It also loads a delimited file into a grid and
' routes right-clicks on three grids to their context menus. Every file dialog opens in gsLastDir,
' or in gsMyDocuments while that is blank, and updates gsLastDir after a choice. Opening a
' definition runs ReadDef first and then the address-file and message-open handlers, with gbAuto
' and bReadDef raised only during those calls.
Imports System.IO
Imports NetSpell.SpellChecker
Imports NetSpell.SpellChecker.Dictionary
Imports NetSpell.SpellChecker.Forms
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Metro
Imports DevComponents.Editors
Imports DevComponents.DotNetBar.Controls

Partial Public Class frmMain
    Inherits DevComponents.DotNetBar.Metro.MetroForm

#Region " Windows Code "
    Private Sub btnColumns_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnColumns.Click
        SetKeyColumns()
    End Sub

    ''' <summary>
    ''' Writes one header line and then one line per LogGrid row, with cells joined by tabs and no
    ''' trailing tab. The last cell is added after each inner loop through the loop counter, which
    ''' then holds ColumnCount - 1. For example, with 3 columns the loop adds
    ''' "A&lt;tab&gt;B&lt;tab&gt;" for j = 0 and 1, and j = 2 then adds "C".
    ''' </summary>
    Private Sub cmdSaveLog_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaveLog.Click
        'Saves log table to TAB-DELIMITED text file        
        Dim i As Integer, j As Integer = 0
        Dim sRow As String = ""
        Dim sw As StreamWriter

        Try
            oSD.Filter = "log files (*.log)|*.log|All files (*.*)|*.*"
            If gsLastDir = "" Then
                oSD.InitialDirectory = gsMyDocuments
            Else
                oSD.InitialDirectory = gsLastDir
            End If
            oSD.FileName = ""

            If oSD.ShowDialog <> System.Windows.Forms.DialogResult.Cancel Then
                Me.Cursor = Cursors.WaitCursor
                ' The folder is remembered before anything is written, so a write that fails still
                ' keeps the chosen folder for the next dialog.
                gsLastDir = IO.Path.GetDirectoryName(oSD.FileName)
                sw = New StreamWriter(oSD.FileName)

                'Write col headers
                If LogGrid.ColumnCount > 1 Then
                    For j = 0 To LogGrid.ColumnCount - 2
                        sRow &= LogGrid.Columns(j).HeaderText & vbTab
                    Next
                    ' After the header loop finishes, j is ColumnCount - 1, which points at the
                    ' last column.
                    sRow &= LogGrid.Columns(j).HeaderText
                    sw.WriteLine(sRow)
                End If

                For j = 0 To LogGrid.RowCount - 1
                    sRow = ""
                    For i = 0 To LogGrid.ColumnCount - 2
                        ' A Nothing cell value adds nothing to the line, because & treats Nothing
                        ' as an empty string. A blank cell therefore leaves an empty field between
                        ' two tabs.
                        sRow &= CStr(LogGrid.Rows(j).Cells(i).Value) & vbTab
                    Next
                    sRow &= CStr(LogGrid.Rows(j).Cells(i).Value)
                    sw.WriteLine(sRow)
                Next

                sw.Close()
                Me.Cursor = Cursors.Default()
                Saved()
            End If
        Catch ex As Exception
            ' On failure the writer is closed if it was opened, and the cursor is restored so the
            ' wait cursor is not left showing.
            If sw IsNot Nothing Then sw.Close()
            Me.Cursor = Cursors.Default()
            ErrorMsg("Error saving log!")
        End Try
    End Sub

    ''' <summary>
    ''' Choosing plain text hides the rich text box and moves txtMessage onto the exact bounds it
    ''' had, so both editors share one spot on the form. Choosing HTML hides txtMessage and shows
    ''' the rich text box again without moving anything.
    ''' </summary>
    Private Sub radHTML_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radHTML.CheckedChanged
        If Not radHTML.Checked Then
            RTB.Visible = False
            txtMessage.Top = RTB.Top
            txtMessage.Left = RTB.Left
            txtMessage.Width = RTB.Width
            txtMessage.Height = RTB.Height
            txtMessage.Visible = True
        Else
            txtMessage.Visible = False
            RTB.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Runs only when a message file name is set. Each value is written under the section and key
    ''' that ReadDef asks for. Radio and SSL choices are stored as 1 or 0, while SMTPWait, Delivery,
    ''' NonDelivery and Read are stored as the Boolean text True or False, and ReadDef reads each
    ''' one in the matching form.
    ''' </summary>
    Private Sub cmdSaveDef_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveDef.Click
        'Saves definition to INI file
        Dim i As Integer = 0, sAttachments As String = ""
        Dim sw As StreamWriter

        If lblFileName.Text.Trim <> "" Then
            oSD.Filter = "def files (*.def)|*.def|All files (*.*)|*.*"
            If gsLastDir = "" Then
                oSD.InitialDirectory = gsMyDocuments
            Else
                oSD.InitialDirectory = gsLastDir
            End If
            oSD.FileName = ""

            If oSD.ShowDialog <> System.Windows.Forms.DialogResult.Cancel Then
                gsLastDir = IO.Path.GetDirectoryName(oSD.FileName)
                Try
                    sw = New StreamWriter(oSD.FileName)

                    'Write Email Info
                    sw.WriteLine("[EMail]")
                    sw.WriteLine("From=" & txtFrom.Text)
                    sw.WriteLine("Name=" & txtName.Text)
                    sw.WriteLine("SMTP=" & txtSMTP.Text)
                    sw.WriteLine("Port=" & txtPort.Text)
                    sw.WriteLine("Username=" & txtUsername.Text)
                    ' The password is stored after passing through Encrypt, and ReadDef passes any
                    ' non-blank stored value through Decrypt.
                    sw.WriteLine("Password=" & Encrypt(txtPassword.Text))
                    sw.WriteLine("SSL=" & CStr(IIf(chkSSL.Checked, 1, 0)))
                    sw.WriteLine("Authenticate=" & CStr(IIf(radPassword.Checked, 1, 0)))

                    'Write Web Hosted Image URL
                    sw.WriteLine("[Images]")
                    sw.WriteLine("URL=" & txtImageURL.Text)

                    'Write HTML Guide URL
                    sw.WriteLine("[HTML Guide]")
                    sw.WriteLine("URL=" & txtHTMLURL.Text)

                    'Write Batch Info
                    sw.WriteLine("[Batch]")
                    ' Batch size and wait are stored as list positions, not as the shown values,
                    ' so reordering the items in cboBatch or cboWait changes what an existing
                    ' definition selects.
                    sw.WriteLine("Size=" & cboBatch.SelectedIndex)
                    sw.WriteLine("Wait=" & cboWait.SelectedIndex)
                    sw.WriteLine("SMTPWait=" & chkSMTPWait.Checked)

                    'Write Address Info
                    sw.WriteLine("[Address List]")
                    sw.WriteLine("File=" & txtAddressFile.Text)
                    'Write Email Column Position
                    sw.WriteLine("EMail=" & giEmail)

                    'Write Message Info
                    sw.WriteLine("[Message]")
                    sw.WriteLine("Format=" & CStr(IIf(radHTML.Checked, 1, 0)))
                    sw.WriteLine("File=" & lblFileName.Text)
                    ' The subject is wrapped in double quotes. ReadDef removes every double quote
                    ' on load, including any typed inside the subject itself.
                    sw.WriteLine("Subject=""" & txtSubject.Text & """")

                    'Write attachments
                    For i = 0 To cboAttachments.Items.Count - 1
                        ' Items are joined with ";" and the trailing separator is then cut off.
                        ' For example, a.pdf and b.doc give "a.pdf;b.doc", and an empty list gives
                        ' "Attachments=".
                        sAttachments &= cboAttachments.Items(i).ToString & ";"
                    Next
                    If sAttachments.Length > 0 Then
                        sAttachments = sAttachments.Substring(0, sAttachments.Length - 1)
                    End If
                    sw.WriteLine("Attachments=" & sAttachments)

                    sw.WriteLine("Delivery=" & chkDelivery.Checked)
                    sw.WriteLine("NonDelivery=" & chkNonDelivery.Checked)
                    sw.WriteLine("Read=" & chkRead.Checked)

                    'Finalize the .def file
                    sw.Close()
                    Saved()
                Catch ex As Exception
                    If sw IsNot Nothing Then sw.Close()
                    ErrorMsg("Error saving definition!")
                End Try
            End If
        Else
            ErrorMsg("Message File name missing!")
        End If
    End Sub

    ''' <summary>
    ''' Loads the file through IniFile and copies each key into its control in order. Only after
    ''' every field is read are the three progress indicators set to 100 and Start enabled. A
    ''' missing file or any exception sets gbAutoError and reports through LogError instead of
    ''' ErrorMsg, and fields not yet reached keep their current values.
    ''' </summary>
    Sub ReadDef(ByVal sFile As String)
        'Reads definition file (INI file) and populates form.
        Dim i As Integer
        Dim sAttachment() As String
        Dim oINI As IniFile = New IniFile
        Dim sAttachments As String = ""

        If File.Exists(sFile) Then
            Try
                oINI.Load(sFile)

                'Get EMail settings
                txtSMTP.Text = oINI.GetKeyValue("EMail", "SMTP").Trim
                txtFrom.Text = oINI.GetKeyValue("EMail", "From").Trim
                txtName.Text = oINI.GetKeyValue("EMail", "Name").Trim
                txtUsername.Text = oINI.GetKeyValue("EMail", "Username").Trim
                chkSSL.Checked = (oINI.GetKeyValue("EMail", "SSL") = "1")
                ' These radios are set before the progress indicators are set to 100 below. Their
                ' CheckedChanged handlers reset chkSettings to 0, so that later 100 is not undone.
                radPassword.Checked = (oINI.GetKeyValue("EMail", "Authenticate") = "1")
                radNone.Checked = Not radPassword.Checked
                txtPort.Text = oINI.GetKeyValue("EMail", "Port").Trim

                gsPassword = oINI.GetKeyValue("EMail", "Password").Trim
                ' A blank stored password stays blank rather than being decrypted.
                If gsPassword.Trim <> "" Then gsPassword = Decrypt(gsPassword)
                txtPassword.Text = gsPassword

                'Get image and HTML guide URLs
                txtImageURL.Text = oINI.GetKeyValue("Images", "URL")
                txtHTMLURL.Text = oINI.GetKeyValue("HTML Guide", "URL")

                'Get Batch settings
                Try
                    ' A missing or non-numeric Size or Wait makes CInt throw, and both combos then
                    ' fall back to index 1, so one bad value resets both.
                    cboBatch.SelectedIndex = CInt(oINI.GetKeyValue("Batch", "Size"))
                    cboWait.SelectedIndex = CInt(oINI.GetKeyValue("Batch", "Wait"))
                Catch
                    cboBatch.SelectedIndex = 1
                    cboWait.SelectedIndex = 1
                End Try
                ' The text "True" or "False" converts implicitly to a Boolean. Any other text
                ' throws to the outer Catch and stops the load at this point.
                chkSMTPWait.Checked = oINI.GetKeyValue("Batch", "SMTPWait")

                'Get Address settings
                txtAddressFile.Text = oINI.GetKeyValue("Address List", "File")
                ' A missing or non-numeric column position throws to the outer Catch, which leaves
                ' the Message fields unread.
                giEmail = CInt(oINI.GetKeyValue("Address List", "EMail"))

                'Get Message settings
                txtSubject.Text = oINI.GetKeyValue("Message", "Subject")
                txtSubject.Text = txtSubject.Text.Replace("""", "")
                lblFileName.Text = oINI.GetKeyValue("Message", "File")
                ' The stored text is compared with the number 1, so "1" selects HTML and "0"
                ' selects plain text.
                radHTML.Checked = oINI.GetKeyValue("Message", "Format") = 1
                radText.Checked = Not radHTML.Checked
                chkDelivery.Checked = IIf(oINI.GetKeyValue("Message", "Delivery") = "True", True, False)
                chkNonDelivery.Checked = IIf(oINI.GetKeyValue("Message", "NonDelivery") = "True", True, False)
                chkRead.Checked = IIf(oINI.GetKeyValue("Message", "Read") = "True", True, False)
                sAttachments = oINI.GetKeyValue("Message", "Attachments")
                ' The definition's attachments replace any listed before; none leaves the list empty.
                cboAttachments.Items.Clear()
                ' Empty pieces are skipped. For example, "a;;b" adds two items, and an empty value
                ' adds none.
                sAttachment = Split(sAttachments, ";")  'find number of attachments
                For i = 0 To sAttachment.Length - 1  'Fill combo box with attachments
                    If sAttachment(i) <> "" Then cboAttachments.Items.Add(sAttachment(i))
                Next

                'Enable Run button
                chkAddresses.Value = 100
                chkMessage.Value = 100
                chkSettings.Value = 100
                btnStart.Enabled = True
            Catch ex As Exception
                gbAutoError = True
                LogError("Error occured reading .def file!" & vbCrLf & ex.Message & ex.StackTrace)
            End Try
        Else
            gbAutoError = True
            LogError(sFile & " Not Found!")
        End If
    End Sub

    Private Sub btnOpenDef_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenDef.Click
        oFD.Filter = "def files (*.def)|*.def|All files (*.*)|*.*"
        If gsLastDir = "" Then
            oFD.InitialDirectory = gsMyDocuments
        Else
            oFD.InitialDirectory = gsLastDir
        End If
        oFD.FileName = ""

        If oFD.ShowDialog <> System.Windows.Forms.DialogResult.Cancel Then
            gsLastDir = IO.Path.GetDirectoryName(oFD.FileName)
            ' The definition is read only when IsFileOpen reports the file as not in use. The two
            ' handlers are called with Nothing for both arguments and gbAuto set, and both flags
            ' are cleared afterwards.
            If Not IsFileOpen(oFD.FileName) Then
                bReadDef = True
                ReadDef(oFD.FileName)
                gbAuto = True
                btnOpenAddFile_Click(Nothing, Nothing)
                Call cmdOpen_Click(Nothing, Nothing)
                gbAuto = False
                bReadDef = False
            Else
                ErrorMsg("File is open in another program!")
            End If
            ' A definition that failed to load leaves no message file name here.
            If oFD.FileName <> "" Then gsLastDir = IO.Path.GetDirectoryName(oFD.FileName)
        End If
    End Sub


    ''' <summary>
    ''' Fills DataGrid from a delimited file. The first line is read on its own only to choose the
    ''' delimiter, and TextFieldParser then reads the whole file again from the start. Columns are
    ''' built from the first record. When bheaderrow is False, that record is also added as data and
    ''' the headers become Col1, Col2, and so on, so 3 fields give Col1, Col2 and Col3.
    ''' </summary>
    Private Sub ReadCSV(ByVal sfile As String, ByRef DataGrid As DevComponents.DotNetBar.Controls.DataGridViewX, Optional ByVal bheaderrow As Boolean = True)
        'Reads each line of sFile, looking for delimeter.          
        Dim cFields As DataGridViewTextBoxColumn, iCol As Integer
        Dim iDemo As Integer = 1
        Dim TextFieldParser1 As FileIO.TextFieldParser
        Dim sr As StreamReader = New StreamReader(sfile)
        Dim sLine As String = ""
        Dim cDelimiter As Char

        Try
            Me.Cursor = Cursors.WaitCursor
            DataGrid.Columns.Clear()

            'Determine field delimeter
            sLine = sr.ReadLine
            sr.Close()
            ' Any tab in the first line selects tab for the whole file; otherwise comma is used.
            ' For example, "Name<tab>Email" gives tab and "Name,Email" gives comma.
            cDelimiter = IIf(sLine.IndexOf(vbTab) <> -1, vbTab, ",")

            TextFieldParser1 = New FileIO.TextFieldParser(sfile)
            Using TextFieldParser1
                TextFieldParser1.TextFieldType = FileIO.FieldType.Delimited
                TextFieldParser1.SetDelimiters(cDelimiter)
                ' FileRow is a form-level field and is left holding the last record read.
                FileRow = TextFieldParser1.ReadFields

                If bheaderrow Then
                    'Add datagrid columns
                    For iCol = 0 To FileRow.Length - 1
                        cFields = New DataGridViewTextBoxColumn
                        ' Programmatic sort mode means clicking a header does not sort; sorting
                        ' happens through the context menu's DataGrid.Sort calls.
                        cFields.SortMode = DataGridViewColumnSortMode.Programmatic
                        cFields.HeaderText = FileRow(iCol)
                        DataGrid.Columns.Add(cFields)
                    Next
                Else
                    'No headers so create Cols1..
                    For iCol = 0 To FileRow.Length - 1
                        cFields = New DataGridViewTextBoxColumn
                        cFields.SortMode = DataGridViewColumnSortMode.Programmatic
                        cFields.HeaderText = "Col" & iCol + 1
                        DataGrid.Columns.Add(cFields)
                    Next

                    'Add the first row to the datarow
                    DataGrid.Rows.Add(FileRow)
                End If 'bHeaderRow

                While TextFieldParser1.EndOfData = False
                    'Fill datagrid rows
                    FileRow = TextFieldParser1.ReadFields
                    DataGrid.Rows.Add(FileRow)

                    'Limit demo to 25 records
                    iDemo += 1
                    If bIsDemo And iDemo = 26 Then
                        TextFieldParser1.Close()
                        Exit While
                    End If
                End While
            End Using
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            ' Every failure, including an empty file where the first line is Nothing, ends here,
            ' and the grid's columns have already been cleared by then.
            ErrorMsg("Error(s) occurred reading file.  Please verify correct" & vbCrLf & _
                "file type and header row selections.")
        End Try
    End Sub

    Private Sub DupeChk()
        Dim i As Integer, iDupes As Integer = 0

        Try
            ' FilterAdds is given the grid and the record-count box and returns the number of rows
            ' it treated as duplicate or invalid. A non-zero result also enables the error-rows
            ' button.
            iDupes = FilterAdds(DataGrid, txtRecords)
            If iDupes <> 0 Then
                Info(iDupes & " Duplicate/invalid addresses found and removed." & vbCrLf & _
                     "See Program Log for details.", False)
                btnErrorRows.Enabled = True
            Else
                Info("No duplicate/invalid addresses found.", False)
            End If
            ' Stops before the final grid row, the new-entry row, and selects the first data row
            ' still visible, because filtered rows may be hidden. Any error in this method is
            ' ignored.
            For i = 0 To DataGrid.RowCount - 2
                If DataGrid.Rows(i).Visible Then
                    DataGrid.CurrentCell = DataGrid.Rows(i).Cells(0)
                    DataGrid.Rows(i).Selected = True
                    Exit For
                End If
            Next
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Choosing no authentication clears and locks the credential boxes. Both radio handlers set
    ''' chkSettings back to 0 on every change, so the settings progress has to be completed again.
    ''' </summary>
    Private Sub radNone_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radNone.CheckedChanged
        If radNone.Checked Then
            txtPassword.Text = ""
            txtUsername.Text = ""
            txtPassword.Enabled = False
            txtUsername.Enabled = False
        End If
        chkSettings.Value = 0
    End Sub

    Private Sub radPassword_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radPassword.CheckedChanged
        If radPassword.Checked Then
            txtPassword.Enabled = True
            txtUsername.Enabled = True
        End If
        chkSettings.Value = 0
    End Sub

#End Region

#Region " DatagridView Column Level Functions. "

    Private Sub DataGrid_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGrid.MouseDown
        Dim oHit As DataGridView.HitTestInfo

        ' A right-click on a cell or header stores its column in iColNo and opens the grid's menu
        ' at the click point. All three grids share iColNo, so the most recent right-click on any
        ' grid decides which column a menu command uses.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            oHit = DataGrid.HitTest(e.X, e.Y)
            If oHit.Type = DataGridViewHitTestType.Cell Or oHit.Type = DataGridViewHitTestType.ColumnHeader Then
                iColNo = oHit.ColumnIndex
                cmColumns.Show(DataGrid, New Point(e.X, e.Y))
            End If
        End If
    End Sub

    Private Sub UtilDataGrid_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles UtilDataGrid.CellEndEdit
        ' bChanged records that a cell in UtilDataGrid was edited.
        bChanged = True
    End Sub

    Private Sub UtilDataGrid_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles UtilDataGrid.MouseDown
        Dim oHit As DataGridView.HitTestInfo

        If e.Button = Windows.Forms.MouseButtons.Right Then
            oHit = UtilDataGrid.HitTest(e.X, e.Y)
            If oHit.Type = DataGridViewHitTestType.Cell Or oHit.Type = DataGridViewHitTestType.ColumnHeader Then
                iColNo = oHit.ColumnIndex
                cmUtils.Show(UtilDataGrid, New Point(e.X, e.Y))
            End If
        End If
    End Sub

    Private Sub MergeGrid_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MergeGrid.MouseDown
        Dim oHit As DataGridView.HitTestInfo

        If e.Button = Windows.Forms.MouseButtons.Right Then
            oHit = MergeGrid.HitTest(e.X, e.Y)
            If oHit.Type = DataGridViewHitTestType.Cell Or oHit.Type = DataGridViewHitTestType.ColumnHeader Then
                iColNo = oHit.ColumnIndex
                cmMerge.Show(MergeGrid, New Point(e.X, e.Y))
            End If
        End If
    End Sub

    Private Sub cmColumns_Clicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles cmColumns.ItemClicked
        'Context menu event
        Dim sCmd As String = e.ClickedItem.ToString()
        If sCmd = "Sort Ascending" Then
            DataGrid.Sort(DataGrid.Columns(iColNo), System.ComponentModel.ListSortDirection.Ascending)
        ElseIf sCmd = "Sort Descending" Then
            DataGrid.Sort(DataGrid.Columns(iColNo), System.ComponentModel.ListSortDirection.Descending)
        ElseIf sCmd = "Delete Selected Row" Then
            If YesNo("Delete selected row?") = System.Windows.Forms.DialogResult.Yes Then
                Try
                    ' The row is hidden rather than removed, and the shown record count drops by
                    ' one. With no current row, CurrentRow is Nothing, the access throws, and "No
                    ' row selected!" is flashed instead.
                    DataGrid.Rows(DataGrid.CurrentRow.Index).Visible = False
                    txtRecords.Text = CStr(CInt(txtRecords.Text) - 1)
                Catch
                    Flash("No row selected!")
                End Try
            End If
        ElseIf sCmd = "Last Row" Then
            ' Scrolls to the last data row, the one above the new-entry row, and puts the cursor
            ' there. With no data rows, or a hidden last row, this raises, and that is ignored.
            Try 'set cell cursor based on last row
                ' Scrolls to the last data row, which sits just above the new-entry row.
                DataGrid.FirstDisplayedScrollingRowIndex = DataGrid.RowCount - 2
                DataGrid.CurrentCell = DataGrid.Rows(DataGrid.RowCount - 2).Cells(0)
            Catch
            End Try
        ElseIf sCmd = "First Row" Then
            DataGrid.FirstDisplayedScrollingRowIndex = 0
            'set cell cursor based on first row
            DataGrid.Rows(DataGrid.FirstDisplayedScrollingRowIndex).Selected = True
        End If
    End Sub

    Private Sub cmMerge_Clicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles cmMerge.ItemClicked
        'Context menu event
        Dim sCmd As String = e.ClickedItem.ToString()
        If sCmd = "Delete Column" Then
            ' The column chosen by the last right-click is removed only after the user confirms.
            If YesNo("Delete column " & MergeGrid.Columns(iColNo).HeaderText) = System.Windows.Forms.DialogResult.Yes Then
                MergeGrid.Columns.Remove(MergeGrid.Columns(iColNo))
            End If
        ElseIf sCmd = "Merge Lists" Then
            MergeLists()
        End If
    End Sub

    ''' <summary>
    ''' Writes the same layout as the log save, but only for rows whose last cell contains "ERROR:".
    ''' The match is case-sensitive, and this handler has no error trapping of its own.
    ''' </summary>
    Private Sub btnErrorRows_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnErrorRows.Click
        'Saves error rows of log table to TAB-DELIMITED text file        
        Dim i As Integer, j As Integer = 0
        Dim sRow As String = ""
        Dim sw As StreamWriter

        oSD.Filter = "text files (*.txt)|*.txt|All files (*.*)|*.*"
        If gsLastDir = "" Then
            oSD.InitialDirectory = gsMyDocuments
        Else
            oSD.InitialDirectory = gsLastDir
        End If
        oSD.FileName = ""

        If oSD.ShowDialog <> System.Windows.Forms.DialogResult.Cancel Then

            gsLastDir = IO.Path.GetDirectoryName(oSD.FileName)

            Me.Cursor = Cursors.WaitCursor
            sw = New StreamWriter(oSD.FileName)

            'Write col headers
            If LogGrid.ColumnCount > 1 Then
                For j = 0 To LogGrid.ColumnCount - 2
                    sRow &= LogGrid.Columns(j).HeaderText & vbTab
                Next
                sRow &= LogGrid.Columns(j).HeaderText
                sw.WriteLine(sRow)
            End If

            For j = 0 To LogGrid.RowCount - 1
                ' Prefixing "" turns a Nothing cell value into an empty string, so IndexOf has a
                ' string to search.
                If ("" & CStr(LogGrid.Rows(j).Cells(LogGrid.ColumnCount - 1).Value)).IndexOf("ERROR:") <> -1 Then
                    sRow = ""
                    For i = 0 To LogGrid.ColumnCount - 2
                        sRow &= CStr(LogGrid.Rows(j).Cells(i).Value) & vbTab
                    Next
                    sRow &= CStr(LogGrid.Rows(j).Cells(i).Value)
                    sw.WriteLine(sRow)
                End If
            Next

            sw.Close()
            Me.Cursor = Cursors.Default()
            Saved()
        End If
    End Sub

    ''' <summary>
    ''' Centers the three panels on the form, raised by 20 pixels. For example, a form 1000 wide
    ''' with a panel 400 wide gives Left = 1000 / 2 - 400 / 2 = 300.
    ''' </summary>
    Private Sub frmMain_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        PanelSettings.Left = Me.Width / 2 - PanelSettings.Width / 2
        PanelSettings.Top = Me.Height / 2 - PanelSettings.Height / 2 - 20
        PanelSend.Left = Me.Width / 2 - PanelSend.Width / 2
        PanelSend.Top = Me.Height / 2 - PanelSend.Height / 2 - 20
        PanelHelp.Left = Me.Width / 2 - PanelHelp.Width / 2
        PanelHelp.Top = Me.Height / 2 - PanelHelp.Height / 2 - 20
        ' The grid height is the tab control's height minus the toolbar height, the status bar
        ' height and a 16-pixel margin.
        DataGrid.Height = TabControl1.Height - (Bar1.Height + 16 + SB.Height)
        If MergeGrid.Visible Then
            ' While the merge grid is shown, sizing is handed to SetGridSize with the merge file
            ' label; otherwise UtilDataGrid gets the same height as DataGrid.
            SetGridSize(lblMergeFile.Text)
        Else
            UtilDataGrid.Height = TabControl1.Height - (Bar1.Height + 16 + SB.Height)
        End If
    End Sub

#End Region

End Class
