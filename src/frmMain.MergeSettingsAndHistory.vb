' Handles merging a second delimited list into the open list, saving and loading mail settings
' profiles, and keeping a per-user send history. A merge file is read into MergeGrid, its columns
' are lined up with UtilDataGrid by matching header text, and its rows are then appended to
' UtilDataGrid by display position; SetGridSize opens that split view and ResetMerge closes it.
' Settings profiles live in a SQLite Settings table reached through the shared connection cnl and
' are listed in cboSettings through the shared view sdv. The shared flags bChanged, bNew and
' gbAuto carry state between these methods.
Imports System.Net.Mail
Imports NetSpell.SpellChecker
Imports DevComponents.DotNetBar.Controls
Imports System.IO

Partial Public Class frmMain
    Inherits DevComponents.DotNetBar.Metro.MetroForm

    ''' <summary>
    ''' Runs once per timer tick and counts iCountDown down by one. The wait bar moves only when
    ''' gbAuto is False, so in automatic runs just the counter changes.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If gbAuto = False Then
            oWait.Value -= 1
        End If
        iCountDown -= 1
    End Sub
    ''' <summary>
    ''' Rebuilds MergeGrid from a delimited file, pads it with filler columns up to the width of
    ''' UtilDataGrid, and then lines the columns up by header. Any failure while reading, including
    ''' an empty file where ReadFields gives no record, ends in one error message and leaves the
    ''' split view closed.
    ''' </summary>
    Private Sub LoadMergeFile(ByVal sFile As String)
        Dim c As Integer, iFiller As Integer
        Dim sFileType As String
        Dim column As DataGridViewTextBoxColumn

        Try
            ' The delimiter is chosen from the text after the last dot: "list.csv" gives "CSV" and
            ' a comma, and any other extension gives a tab. A name with no dot is taken whole,
            ' because LastIndexOf returns -1, so it also gets a tab.
            sFileType = sFile.Substring(sFile.LastIndexOf(".") + 1).ToUpper
            ' Columns are cleared before new ones are built, so a second load does not stack on
            ' the first file's columns.
            MergeGrid.DataSource = Nothing
            MergeGrid.Columns.Clear()

            Using parser As New Microsoft.VisualBasic.FileIO.TextFieldParser(sFile)
                parser.TextFieldType = FileIO.FieldType.Delimited

                ' make sure these are the delimiters that you need.
                parser.SetDelimiters(IIf(sFileType = "CSV", ",", vbTab))
                ' The first record is read here so that it can set the column count and, when a
                ' header row is selected, the column titles.
                FileRow = parser.ReadFields     ' get the next record

                ' With a header row, the first record only names the columns and is not added as
                ' data. Without one, columns are named Col1, Col2 and so on, and that first record
                ' becomes the first data row.
                If chkUtilHeaderRow.Checked Then
                    For c = 0 To FileRow.Length - 1
                        column = New DataGridViewTextBoxColumn
                        column.SortMode = DataGridViewColumnSortMode.Programmatic
                        column.HeaderText = FileRow(c).Trim
                        MergeGrid.Columns.Add(column)
                    Next

                    If MergeGrid.ColumnCount < UtilDataGrid.ColumnCount Then
                        'add filler columns
                        iFiller = 1
                        ' VB reads the For bounds once, so the grid growing inside the loop does
                        ' not change the count. Worked example: 3 merge columns against 5 primary
                        ' columns gives c from 2 to 3, which adds Filler#1 and Filler#2 and makes
                        ' 5 columns.
                        For c = MergeGrid.ColumnCount - 1 To UtilDataGrid.ColumnCount - 2
                            column = New DataGridViewTextBoxColumn
                            column.SortMode = DataGridViewColumnSortMode.Programmatic
                            column.HeaderText = "Filler#" & CStr(iFiller)
                            MergeGrid.Columns.Add(column)
                            iFiller += 1
                        Next
                    End If
                Else
                    For c = 0 To FileRow.Length - 1
                        column = New DataGridViewTextBoxColumn
                        column.SortMode = DataGridViewColumnSortMode.Programmatic
                        column.HeaderText = "Col" & CStr(c + 1)
                        MergeGrid.Columns.Add(column)
                    Next

                    If MergeGrid.ColumnCount < UtilDataGrid.ColumnCount Then
                        'add filler columns
                        iFiller = 1
                        For c = MergeGrid.ColumnCount - 1 To UtilDataGrid.ColumnCount - 2
                            column = New DataGridViewTextBoxColumn
                            column.SortMode = DataGridViewColumnSortMode.Programmatic
                            column.HeaderText = "Filler#" & CStr(iFiller)
                            MergeGrid.Columns.Add(column)
                            iFiller += 1
                        Next
                    End If

                    MergeGrid.Rows.Add(FileRow)
                End If

                ' The remaining records are added as they are, one grid row per record, after the
                ' header or first-row handling above.
                Do While Not (parser.EndOfData)

                    ' Parse every record in the text file.
                    FileRow = parser.ReadFields     ' get the next record
                    MergeGrid.Rows.Add(FileRow)
                Loop
            End Using

            ' Column alignment needs both the final headers and the primary grid's columns, so it
            ' runs only after all rows are loaded.
            FindKeyColumns()

            lblMergeFile.Text = "Merge List:  " & sFile
            ' SetGridSize shrinks the primary grid to make room and shows the merge grid beneath
            ' it.
            SetGridSize(sFile)

            MergeGrid.BorderStyle = BorderStyle.None
            MergeGrid.Visible = True

            btnMerge.Enabled = True
            lblMessage.Text = "Adjust merge list columns to match primary list columns by dragging and/or deleting unwanted columns..."

        Catch ex As Exception
            ErrorMsg("Error(s) occurred reading file.  Please verify correct" & vbCrLf & _
                     "file type and header row selections.")
        End Try
    End Sub
    ''' <summary>
    ''' Appends every MergeGrid row to UtilDataGrid, using each merge column's display position as
    ''' the target column. The order the user set by dragging therefore decides which field goes
    ''' where.
    ''' </summary>
    Private Sub MergeLists()
        Dim sValues() As String, c As Integer, d As Integer
        Dim iEmail1 As Integer, iEmail2 As Integer
        Dim sData As String

        iEmail1 = -1
        iEmail2 = -1

        ' sValues holds one slot per primary column and is reused for every row. A display
        ' position that no merge column fills keeps what the previous row put there, or Nothing
        ' for the first row.
        ReDim sValues(UtilDataGrid.ColumnCount - 1)
        ' The list is flagged as changed before any check, so closing later asks about saving even
        ' when the merge stops at the email check.
        bChanged = True
        For c = 0 To UtilDataGrid.ColumnCount - 1
            ' The email column is taken as the first column whose first-row value contains "@".
            ' Its display position, not its creation index, is what gets compared.
            If UtilDataGrid.Rows(0).Cells(c).Value.ToString.IndexOf("@") <> -1 Then
                iEmail1 = UtilDataGrid.Columns(c).DisplayIndex
                Exit For
            End If
        Next

        For c = 0 To MergeGrid.ColumnCount - 1
            If MergeGrid.Rows(0).Cells(c).Value.ToString.IndexOf("@") <> -1 Then
                iEmail2 = MergeGrid.Columns(c).DisplayIndex
                Exit For
            End If
        Next

        ' The merge goes ahead only when both email columns sit at the same display position. When
        ' neither grid has an "@" in its first row, both values stay -1 and the check passes.
        If iEmail1 <> iEmail2 Then
            ErrorMsg("Email columns do not match!")
            Exit Sub
        End If

        Try
            For c = 0 To MergeGrid.RowCount - 1
                ' IsNewRow skips the blank entry row at the end of the grid.
                If MergeGrid.Rows(c).IsNewRow = False Then
                    For d = 0 To MergeGrid.ColumnCount - 1
                        ' Merge columns displayed past the last primary column are skipped. For
                        ' example, with 5 primary columns, a merge column at display position 5 is
                        ' dropped.
                        If MergeGrid.Columns(d).DisplayIndex <= UtilDataGrid.ColumnCount - 1 Then
                            sData = CStr(MergeGrid.Rows(c).Cells(d).Value)
                            sValues(MergeGrid.Columns(d).DisplayIndex) = sData
                        End If
                    Next
                    UtilDataGrid.Rows.Add(sValues)
                End If
            Next c

            ' The split view is closed before the completion message so the full-height grid is
            ' showing when the message appears.
            ResetMerge()
            Finished("Merge complete")

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Closes the merge view and gives the primary grid back the height of the tab area minus the
    ''' status bar and header row.
    ''' </summary>
    Private Sub ResetMerge()
        MergeGrid.Visible = False
        PanelMerge.Visible = False
        lblMergeFile.Text = ""
        lblMergeFile.Visible = False
        UtilDataGrid.Height = TabControl1.Height - (SB.Height + UtilDataGrid.ColumnHeadersHeight)

        If UtilDataGrid.RowCount > 0 Then
            ' The count is RowCount minus one because RowCount includes the blank row where the
            ' user adds entries (see UtilDataGrid_UserAddedRow).
            txtUtilRecs.Text = CStr(UtilDataGrid.RowCount - 1)
        End If

        lblMessage.Text = ""
        btnMerge.Enabled = False
    End Sub
    Private Sub btnMerge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMerge.Click
        MergeLists()
    End Sub
    ''' <summary>
    ''' Lays out the split view from the primary grid's row height: the primary grid keeps eight
    ''' rows plus its header, and the merge grid sits three rows lower at the same size. Worked
    ''' example: with rows of 22 and a 23-pixel header, the primary grid is 199 high and the merge
    ''' grid top is at 265.
    ''' </summary>
    Private Sub SetGridSize(ByVal sFile As String)
        Try
            Dim iDirection As Short, iYPos As Short, rowHeight As Short, columnHeadersHeight As Short

            rowHeight = UtilDataGrid.RowTemplate.Height
            columnHeadersHeight = UtilDataGrid.ColumnHeadersHeight
            iDirection = 1

            iYPos = (rowHeight * 8) + columnHeadersHeight
            UtilDataGrid.Height = iYPos
            MergeGrid.Top = iYPos + (rowHeight * 3)
            MergeGrid.Width = UtilDataGrid.Width
            MergeGrid.Height = UtilDataGrid.Height
            ' The file label sits directly above the merge grid and spans its width.
            lblMergeFile.Top = MergeGrid.Top - lblMergeFile.Height
            lblMergeFile.Left = MergeGrid.Left
            lblMergeFile.Width = MergeGrid.Width
            lblMergeFile.Visible = True

            ' The merge button panel goes half its own height below the merge grid and is centred
            ' across the tab control.
            PanelMerge.Top = (MergeGrid.Top + MergeGrid.Height) + (PanelMerge.Height / 2)
            PanelMerge.Left = (TabControl1.Width / 2) - (PanelMerge.Width / 2)
            PanelMerge.Visible = True
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Moves each merge column whose header matches a primary header, ignoring case, to that
    ''' primary column's display position. For example, "email" in the merge file goes to wherever
    ''' "EMAIL" is shown.
    ''' </summary>
    Private Sub FindKeyColumns()
        Dim c As Integer, r As Integer, m As Integer

        Try
            Me.Cursor = Cursors.WaitCursor
            ' The whole matching pass is run once for each primary column. Setting a DisplayIndex
            ' shifts the positions of other columns, so the passes after the first can settle
            ' columns that an earlier move displaced.
            For c = 0 To UtilDataGrid.ColumnCount - 1
                For r = 0 To UtilDataGrid.ColumnCount - 1
                    For m = 0 To MergeGrid.ColumnCount - 1
                        If UtilDataGrid.Columns(r).HeaderText.ToUpper = MergeGrid.Columns(m).HeaderText.ToUpper Then
                            MergeGrid.Columns(m).DisplayIndex = UtilDataGrid.Columns(r).DisplayIndex
                        End If
                    Next
                Next
            Next
        Catch ex As Exception
        End Try
        ' The cursor is restored outside the Try, so it comes back even when matching throws.
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim oReport As New Reporter

        ' The list is printed only while one is open, which the filename box shows; otherwise a
        ' short message is flashed.
        If txtUtilFileName.Text <> "" Then
            With oReport
                .ReportTitle = txtUtilFileName.Text
                .CenterHeadings = True
                .DataGrid = UtilDataGrid
                .PrintGrid = True
                .PrintReport()
            End With
        Else
            Flash("Noting to print!")
        End If
    End Sub
    ''' <summary>
    ''' Prints the program log grid in condensed form.
    ''' </summary>
    Private Sub btnPrintLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintLog.Click
        Dim oReport As New Reporter

        With oReport
            .ReportTitle = "Program Log"
            .Condensed = True
            .PrintGrid = True
            .DataGrid = LogGrid
            .PrintReport()
        End With
    End Sub
    ''' <summary>
    ''' Unloads the address list and disables the buttons that need it. chkAddresses and bAddresses
    ''' are reset together so the step indicator and the flag agree.
    ''' </summary>
    Private Sub btnCloseAddGrid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseAddGrid.Click
        DataGrid.DataSource = Nothing
        DataGrid.Rows.Clear()
        DataGrid.Columns.Clear()
        txtAddressFile.Text = ""
        txtRecords.Text = ""
        btnCloseAddGrid.Enabled = False
        btnStart.Enabled = False
        btnColumns.Enabled = False
        chkAddresses.Value = 0
        bAddresses = False
    End Sub
    Private Sub btnUtilClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUtilClose.Click
        Dim sResult As Windows.Forms.DialogResult

        If bChanged Then
            sResult = YesNo("Save changes?")
            ' Yes saves and then closes, and No discards the changes. Cancel, or a save that was
            ' cancelled or failed, leaves the list open and keeps it flagged as changed.
            If sResult = Windows.Forms.DialogResult.Yes Then
                btnUtilSave_Click(Nothing, Nothing)
                ' btnUtilSave_Click clears bChanged only when the save succeeds, so a flag that is
                ' still set means the close is abandoned.
                If bChanged Then Exit Sub
            ElseIf sResult = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If
            bChanged = False
        End If

        ' DataSource is cleared first so that Rows.Clear and Columns.Clear work on an unbound
        ' grid.
        UtilDataGrid.DataSource = Nothing
        UtilDataGrid.Rows.Clear()
        UtilDataGrid.Columns.Clear()
        txtUtilFileName.Text = ""
        txtUtilRecs.Text = ""
        ' ResetMerge also closes any merge in progress and restores the grid height.
        ResetMerge()
        btnUtilClose.Enabled = False
    End Sub
    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.Click
        ' Opens the help file from the application's startup folder.
        Help.ShowHelp(Me.Parent, Application.StartupPath & "\ezMailer.chm")
    End Sub
    ''' <summary>
    ''' Unloads the message: the preview is blanked, the subject and body are cleared, and the
    ''' message step and its flag are reset. Start is disabled because a run needs a message.
    ''' </summary>
    Private Sub btnCloseMsg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseMsg.Click
        RTB.Navigate("")
        txtSubject.Text = ""
        txtMessage.Text = ""
        lblFileName.Text = ""
        btnCloseMsg.Enabled = False
        chkMessage.Value = 0
        bMessage = False
        btnStart.Enabled = False
    End Sub
    Private Sub TabControl1_SelectedTabChanged(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.TabStripTabChangedEventArgs) Handles TabControl1.SelectedTabChanged
        ' Sets the hint for each tab. On tab 1 the subject box also gets focus, and on tab 5 Bar5
        ' is enabled only when the log has rows.
        Select Case TabControl1.SelectedTabIndex
            Case 0
                ShowMessage("Click Next > when finished...")
            Case 1
                txtSubject.Focus()
                ShowMessage("Click Next > when finished...")
            Case 2
                ShowMessage("Click Next > when finished...")
            Case 3
                ShowMessage("")
            Case 4
                ShowMessage("")
            Case 5
                ShowMessage("")
                Bar5.Enabled = LogGrid.RowCount > 0
            Case 6
                ShowMessage("")
            Case 7
                ShowMessage("")
        End Select
    End Sub
    ''' <summary>
    ''' Adding a row by hand counts as a change, so closing will ask about saving.
    ''' </summary>
    Private Sub UtilDataGrid_UserAddedRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs) Handles UtilDataGrid.UserAddedRow
        bChanged = True
    End Sub
    ''' <summary>
    ''' Inserts the form's settings as a new profile row, then reloads the profile list with the new
    ''' row selected. Returns False after showing an error if any step throws.
    ''' </summary>
    Private Function SaveSettings(ByVal sTitle As String) As Boolean
        Dim cmdAdd As New SQLite.SQLiteCommand
        Dim iPort As Integer, sSQL As String, intIndex As Integer

        Try
            ' The ? placeholders are positional, so the AddWithValue calls below must stay in the
            ' same order as this column list. The parameter names are not used to match them.
            sSQL = "Insert Into Settings (AppUser,Description,Email,Name,SMTPHost,SMTPPort,SSL,Authenticate,Username,Password,ImageURL,HTMLGuide,DefaultExt,BatchSize,WaitTime,SMTPWait,Delivery,NonDelivery,Read) "
            sSQL &= "Values (?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)"

            With cmdAdd
                .Connection = cnl
                .CommandType = System.Data.CommandType.Text
                .CommandText = sSQL
                .Parameters.AddWithValue("AppUser", gsUser)
                .Parameters.AddWithValue("Description", sTitle)
                .Parameters.AddWithValue("Email", txtFrom.Text)
                .Parameters.AddWithValue("Name", txtName.Text)
                .Parameters.AddWithValue("SMTPHost", txtSMTP.Text)
                ' Prefixing "0" turns an empty port box into 0. Text that is not a number throws
                ' here, which leads to the False return.
                iPort = CInt("0" & txtPort.Text)
                .Parameters.AddWithValue("SMTPPort", iPort)
                .Parameters.AddWithValue("SSL", chkSSL.Checked)
                .Parameters.AddWithValue("Authenticate", Not radNone.Checked)
                .Parameters.AddWithValue("Username", txtUsername.Text)
                .Parameters.AddWithValue("Password", Encrypt(txtPassword.Text))
                .Parameters.AddWithValue("ImageURL", txtImageURL.Text)
                .Parameters.AddWithValue("HTMLGuide", txtHTMLURL.Text)
                .Parameters.AddWithValue("DefaultExt", "")
                .Parameters.AddWithValue("BatchSize", cboBatch.SelectedIndex)
                .Parameters.AddWithValue("WaitTIme", cboWait.SelectedIndex)
                .Parameters.AddWithValue("SMTPWait", chkSMTPWait.Checked)
                .Parameters.AddWithValue("Delivery", chkDelivery.Checked)
                .Parameters.AddWithValue("NonDelivery", chkNonDelivery.Checked)
                .Parameters.AddWithValue("Read", chkRead.Checked)
            End With

            cmdAdd.ExecuteNonQuery()
            ' bNew tells LoadSettings that the number it gets is a row UID, not a list position.
            bNew = True
            ' last_insert_rowid is read on the same connection straight after the insert, so it
            ' gives the UID of the row just added.
            cmdAdd.CommandText = "SELECT last_insert_rowid()"
            intIndex = CInt(cmdAdd.ExecuteScalar)
            LoadSettings(intIndex)
            Return True
        Catch ex As Exception
            ErrorMsg("Error occured saving settings to database!")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Refills cboSettings from all profiles sorted by description, ignoring case, and selects one.
    ''' iIndex is a list position, except when bNew is set, when it is a UID that is first turned
    ''' into the position of that row.
    ''' </summary>
    Private Sub LoadSettings(Optional ByVal iIndex As Integer = 0)
        Dim da As SQLite.SQLiteDataAdapter
        Dim ds As New DataSet
        Dim c As Integer
        Dim sSQL As String

        Try
            cboSettings.DataSource = Nothing
            cboSettings.Items.Clear()

            sSQL = "SELECT * FROM Settings ORDER BY UPPER(Description)"
            da = New SQLite.SQLiteDataAdapter(sSQL, cnl)
            da.Fill(ds, "Settings")
            sdv = ds.Tables(0).DefaultView

            With cboSettings
                .DataSource = sdv
                .DisplayMember = "Description"
            End With

            If sdv.Count > 0 Then
                ' Worked example: UID 7 stored third in sorted order becomes position 2. When no
                ' row has that UID, the number is used as a position unchanged. bNew is cleared so
                ' the next call treats its argument as a position again.
                If bNew Then
                    For c = 0 To sdv.Count - 1
                        If CInt(sdv.Item(c).Item("UID")) = iIndex Then
                            iIndex = c
                            Exit For
                        End If
                    Next c
                    bNew = False
                End If
                cboSettings.SelectedIndex = iIndex
            Else
                ' When there are no profiles at all, the form switches to creating a new one.
                radNewSettings.Checked = True
            End If

        Catch ex As Exception
            ErrorMsg("Error loading settings from database")
        End Try
    End Sub
    ''' <summary>
    ''' Binds HistoryGrid to the current user's runs, newest first.
    ''' </summary>
    Private Sub LoadHistory()
        Dim da As SQLite.SQLiteDataAdapter
        Dim ds As New DataSet


        Try
            Dim sSQL As String, hdv As DataView

            'AppUser, RunDate, AddressList, Message, Subject, Records
            sSQL = "SELECT RunDate,AddressList,Message,Subject,Records FROM History WHERE AppUser=? ORDER BY RunDate DESC"
            da = New SQLite.SQLiteDataAdapter(sSQL, cnl)
            da.SelectCommand.Parameters.AddWithValue("AppUser", gsUser)

            da.Fill(ds, "History")
            hdv = ds.Tables(0).DefaultView
            HistoryGrid.DataSource = hdv

        Catch ex As Exception
            ErrorMsg("Error loading history!")
        End Try
    End Sub
    ''' <summary>
    ''' Records one run for the current user, with the time, address file, message file, subject and
    ''' record count taken from the form.
    ''' </summary>
    Private Sub AddHistory()
        Dim cmdHistory As New SQLite.SQLiteCommand

        Try
            With cmdHistory
                .Connection = cnl
                .CommandType = System.Data.CommandType.Text
                .CommandText = "Insert Into History (AppUser, RunDate, AddressList, Message, Subject, Records) Values (?, ?, ?, ?, ? ,?)"
                .Parameters.AddWithValue("AppUser", gsUser)
                .Parameters.AddWithValue("RunDate", Now)
                .Parameters.AddWithValue("AddressList", txtAddressFile.Text)
                .Parameters.AddWithValue("Message", lblFileName.Text)
                .Parameters.AddWithValue("Subject", txtSubject.Text)
                ' CInt throws on an empty or non-numeric record count, which sends the whole
                ' insert to the error branch.
                .Parameters.AddWithValue("Records", CInt(txtRecords.Text))
            End With

            cmdHistory.ExecuteNonQuery()
            ' In automatic runs the grid is not reloaded, and errors go to the log instead of a
            ' dialog, so nothing waits for a user.
            If gbAuto = False Then
                LoadHistory()
            End If

        Catch ex As Exception
            If gbAuto Then
                WriteToLog("Error adding history!")
            Else
                ErrorMsg("Error adding history!")
            End If
        End Try
    End Sub
    ''' <summary>
    ''' After a Yes answer, deletes only the current user's history rows and then reloads the
    ''' emptied grid.
    ''' </summary>
    Private Sub btnClearHistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearHistory.Click
        Dim cmdHistory As New SQLite.SQLiteCommand
        Dim sResult As DialogResult

        sResult = YesNo("Delete your history?")
        If sResult = Windows.Forms.DialogResult.Yes Then
            Try
                With cmdHistory
                    .Connection = cnl
                    .CommandType = System.Data.CommandType.Text
                    .CommandText = "DELETE FROM History WHERE AppUser=?"
                    .Parameters.AddWithValue("AppUser", gsUser)
                End With

                cmdHistory.ExecuteNonQuery()
                Deleted()
                LoadHistory()
            Catch ex As Exception
                ErrorMsg("Error clearing history!")
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Replaces the selected profile: its UID is found by matching description text, that row is
    ''' deleted, and the form's values are inserted as a new row. The profile therefore gets a new
    ''' UID on each edit. Returns False after showing an error if any step throws.
    ''' </summary>
    Private Function EditSettings(ByVal sTitle As String) As Boolean
        Dim cmdEdit As New SQLite.SQLiteCommand
        Dim iPort As Integer, sSQL As String
        Dim iID As Integer

        Dim iRow As Integer

        Try
            ' The first row whose description equals the combo text wins. If none matches, iID
            ' stays 0.
            For iRow = 0 To sdv.Count - 1
                If sdv.Item(iRow).Item("Description").ToString = cboSettings.Text Then
                    iID = CInt(sdv.Item(iRow).Item("UID"))
                    Exit For
                End If
            Next

            ' Read before the old row goes, so a port that is no number leaves the profile as it was.
            iPort = CInt("0" & txtPort.Text)

            With cmdEdit
                .Connection = cnl
                .CommandType = System.Data.CommandType.Text
                .CommandText = "DELETE FROM Settings WHERE UID=" & iID
                .ExecuteNonQuery()
            End With

            sSQL = "Insert Into Settings (AppUser,Description,Email,Name,SMTPHost,SMTPPort,SSL,Authenticate,Username,Password,ImageURL,HTMLGuide,DefaultExt,BatchSize,WaitTime,SMTPWait,Delivery,NonDelivery,Read) "
            sSQL &= "Values (?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)"

            ' The same command object is reused. It had no parameters for the delete, so the ones
            ' added here line up with the ? placeholders in order.
            With cmdEdit
                .CommandText = sSQL
                .Parameters.AddWithValue("AppUser", gsUser)
                .Parameters.AddWithValue("Description", sTitle)
                .Parameters.AddWithValue("Email", txtFrom.Text)
                .Parameters.AddWithValue("Name", txtName.Text)
                .Parameters.AddWithValue("SMTPHost", txtSMTP.Text)
                .Parameters.AddWithValue("SMTPPort", iPort)
                .Parameters.AddWithValue("SSL", chkSSL.Checked)
                .Parameters.AddWithValue("Authenticate", Not radNone.Checked)
                .Parameters.AddWithValue("Username", txtUsername.Text)
                .Parameters.AddWithValue("Password", Encrypt(txtPassword.Text))
                .Parameters.AddWithValue("ImageURL", txtImageURL.Text)
                .Parameters.AddWithValue("HTMLGuide", txtHTMLURL.Text)
                .Parameters.AddWithValue("DefaultExt", "")
                .Parameters.AddWithValue("BatchSize", cboBatch.SelectedIndex)
                .Parameters.AddWithValue("WaitTIme", cboWait.SelectedIndex)
                .Parameters.AddWithValue("SMTPWait", chkSMTPWait.Checked)
                .Parameters.AddWithValue("Delivery", chkDelivery.Checked)
                .Parameters.AddWithValue("NonDelivery", chkNonDelivery.Checked)
                .Parameters.AddWithValue("Read", chkRead.Checked)
            End With

            cmdEdit.ExecuteNonQuery()
            ' bNew is False here, so the old list position is reselected. After a rename that
            ' changes the sort order, a different profile may sit at that position.
            LoadSettings(cboSettings.SelectedIndex)
            Return True
        Catch ex As Exception
            ErrorMsg("Error occured saving settings to database!")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Entering edit mode copies the selected profile's name into the name box, so it is saved
    ''' under the same description unless the user changes it.
    ''' </summary>
    Private Sub radEditSettings_CheckedChanged(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.CheckBoxChangeEventArgs) Handles radEditSettings.CheckedChanged
        If radEditSettings.Checked Then
            txtSetName.Text = cboSettings.Text
        End If
    End Sub
End Class
