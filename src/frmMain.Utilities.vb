' Loads an address list from a CSV or text file into UtilDataGrid, lets the user edit, sort and
' clean it, and writes it back out whole or split into several files. Rows are never removed from
' the grid: deleting, de-duplicating and filtering only hide them, and the save and split writers
' skip hidden rows and the new-entry row, so row visibility is the shared state that marks the
' kept records. Each edit sets bChanged and a successful save clears it, and the open handler
' checks it before replacing the list. iColNo picks the column the context menu acts on, giEmail
' the email column, and iSplitRow carries the read position from one SaveFilePart call to the
' next.
Imports DevComponents.DotNetBar.Controls
Imports System.Drawing.Printing
Imports NetSpell.SpellChecker.Dictionary


Partial Public Class frmMain
    Inherits DevComponents.DotNetBar.Metro.MetroForm

    ''' <summary>
    ''' Asks to save unsaved edits first, then lets the user pick a file. With the merge box ticked
    ''' the file goes to LoadMergeFile and the grid is left as it is; otherwise the grid is reloaded
    ''' through ReadCSV and the other tools are enabled. An exception while reading only resets the
    ''' cursor and shows a message.
    ''' </summary>
    Public Sub btnUtilOpenAddFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUtilOpen.Click

        Dim dr As DialogResult

        If bChanged = True Then
            dr = YesNo("Save changes?")
            If dr = Windows.Forms.DialogResult.Yes Then
                btnUtilSave_Click(Nothing, Nothing)
                ' A save that was cancelled or failed leaves the changes, and this list, in place.
                If bChanged Then Exit Sub
            ElseIf dr = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If
            ' This is reached after a save and after No, so the prompt is not shown again.
            bChanged = False
        End If

        Try
            ' gsLastDir is empty until a file has been chosen once, so the first dialog starts in
            ' the documents folder.
            If gsLastDir = "" Then
                oFD.InitialDirectory = gsMyDocuments
            Else
                oFD.InitialDirectory = gsLastDir
            End If
            oFD.FileName = ""
            oFD.Filter = "Address List files (*.csv,*.txt)|*.csv;*.txt|All files (*.*)|*.*"
            oFD.RestoreDirectory = True
            ' The dialog result is not checked; a cancel leaves FileName empty because it was
            ' cleared above, and the test below catches that.
            oFD.ShowDialog()

            If Not oFD.FileName = "" Then
                gsLastDir = IO.Path.GetDirectoryName(oFD.FileName)
                ' The file is read only when IsFileOpen returns False; otherwise only an error is
                ' shown.
                If IsFileOpen(oFD.FileName) = False Then
                    'Handle mergine emails to address files:
                    If chkMerge.Checked = True Then
                        LoadMergeFile(oFD.FileName)
                        ' Unticked after one merge, so the next open loads a list normally.
                        chkMerge.Checked = False
                        Exit Sub
                    End If
                    btnUtilClose.Enabled = True

                    ResetMerge()
                    Me.Cursor = Cursors.WaitCursor


                    ReadCSV(oFD.FileName, UtilDataGrid, chkUtilHeaderRow.Checked)
                    txtUtilFileName.Text = oFD.FileName
                    ' RowCount includes the new-entry row, so one is taken off: 100 records give a
                    ' RowCount of 101 and a shown count of 100.
                    txtUtilRecs.Text = UtilDataGrid.RowCount - 1

                    'Enable all the other buttons:

                    btnSplitFile.Enabled = True
                    btnFilter.Enabled = True
                    btnUtilSave.Enabled = True
                    chkMerge.Enabled = True


                    'Make a hidden grid:

                    CloneGrid(UtilDataGrid)
                    Me.Cursor = Cursors.Default

                Else
                    'File IS open!
                    ErrorMsg("File is open in another program!")
                End If
            End If
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            ErrorMsg("Error(s) occurred reading file.  Please verify correct" & vbCrLf & _
                "file type and header row selections.")
        End Try

    End Sub


    ''' <summary>
    ''' Dispatches on the clicked item's text, so each Case string must match its menu caption
    ''' exactly. Every action works on column iColNo.
    ''' </summary>
    Private Sub cmUtils_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles cmUtils.ItemClicked

        Select Case e.ClickedItem.ToString
            Case "Proper Capitalization"
                Me.Cursor = Cursors.WaitCursor
                'Capitalize entire  column:
                Dim iRow As Integer
                Dim sTemp As String

                ' Stopping at RowCount - 2 leaves out the new-entry row.
                For iRow = 0 To UtilDataGrid.RowCount - 2
                    sTemp = "" & CStr(UtilDataGrid.Rows(iRow).Cells(iColNo).Value)
                    ' Values of one or two characters are left as they are: "NY" stays "NY", while
                    ' "new york" becomes "New York".
                    If sTemp.Length > 2 Then
                        UtilDataGrid.Rows(iRow).Cells(iColNo).Value = StrConv(sTemp, VbStrConv.ProperCase)
                    End If
                Next
                Me.Cursor = Cursors.Default
                bChanged = True

            Case "Edit Column Header"
                Dim frm As New frmColHeader
                With frm
                    .DataGrid = UtilDataGrid
                    .txtColumn.Text = UtilDataGrid.Columns(iColNo).HeaderText
                    .iCol = iColNo
                    .ShowDialog()
                End With
                ' Set whether or not the dialog changed the header.
                bChanged = True
            Case "Find"
                Dim iRow As Integer
                ' Search needs the grid sorted ascending on the same column, and it only finds a
                ' cell whose whole upper-cased value equals the text.
                UtilDataGrid.Sort(UtilDataGrid.Columns(iColNo), System.ComponentModel.ListSortDirection.Ascending)
                iRow = Search(txtFind.Text.ToUpper)
                If Not iRow = -1 Then
                    ' If the matching row is hidden, this moves on to the next visible row below
                    ' it.
                    Do While UtilDataGrid.Rows(iRow).Visible = False
                        iRow = iRow + 1
                    Loop
                    UtilDataGrid.FirstDisplayedScrollingRowIndex = iRow
                    UtilDataGrid.CurrentCell = UtilDataGrid.Rows(iRow).Cells(0)
                    cmUtils.Close()
                    txtFind.Text = ""
                Else
                    Flash("Not found!")
                End If


            Case "Delete Column"
                If YesNo("Delete column " & UtilDataGrid.Columns(iColNo).HeaderText) = Windows.Forms.DialogResult.Yes Then
                    ' Unlike row deletion, which only hides a row, this removes the column from
                    ' the grid, so later saves no longer contain it.
                    UtilDataGrid.Columns.Remove(UtilDataGrid.Columns(iColNo))
                    bChanged = True
                End If

            Case "Sort Ascending"
                UtilDataGrid.Sort(UtilDataGrid.Columns(iColNo), System.ComponentModel.ListSortDirection.Ascending)
                bChanged = True
            Case "Sort Descending"
                UtilDataGrid.Sort(UtilDataGrid.Columns(iColNo), System.ComponentModel.ListSortDirection.Descending)
                bChanged = True

            Case "Delete Selected Row"
                If YesNo("Delete selected row?") = Windows.Forms.DialogResult.Yes Then
                    Try
                        ' The row is only hidden and the shown count lowered by one. With no
                        ' current row CurrentRow is Nothing, the access throws, and the catch
                        ' reports it.
                        UtilDataGrid.Rows(UtilDataGrid.CurrentRow.Index).Visible = False
                        txtUtilRecs.Text = CInt(txtUtilRecs.Text) - 1
                        bChanged = True
                    Catch
                        Flash("No row selected!")
                    End Try
                End If

            Case "Last Row"
                Try
                    ' RowCount - 2 is the last data row; on an empty grid the index is -1, and the
                    ' resulting exception is swallowed.
                    UtilDataGrid.FirstDisplayedScrollingRowIndex = UtilDataGrid.RowCount - 2
                    UtilDataGrid.CurrentCell = UtilDataGrid.Rows(UtilDataGrid.RowCount - 2).Cells(0)
                Catch
                End Try

            Case "First Row"
                Try
                    UtilDataGrid.FirstDisplayedScrollingRowIndex = 0
                    UtilDataGrid.Rows(UtilDataGrid.FirstDisplayedScrollingRowIndex).Selected = True
                Catch
                    'when not set, screen position row changes
                End Try
        End Select

    End Sub


    Private Sub btnSplitFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSplitFile.Click
        Dim frm As New frmSplitFile
        Dim j As Integer
        Dim k As Integer
        Dim iNoOfRecToSave As Integer

        frm.ShowDialog()
        If Not frm.bCancel Then
            Try
                Me.Cursor = Cursors.WaitCursor
                ' Each part starts where the previous SaveFilePart call stopped, so the position
                ' is reset to the top before the first part.
                iSplitRow = 0
                Dim sFileName As String = frm.txtFolder.Text & "\" & frm.txtBaseName.Text
                Dim sExt As String = IIf(frm.radCSV.Checked, ".csv", ".txt")
                ' A value here that is not a number throws, which ends in the same disk-error
                ' message as a failed write.
                iNoOfRecToSave = CInt(frm.cboRecords.Text)
                ' The number of files is the visible row count, less the new-entry row, divided by
                ' the records per file, rounded up. For example, 2500 rows at 1000 per file gives
                ' "2.5", which is cut to 2, and the remainder of 500 adds a third file.
                Dim sTemp As String = (UtilDataGrid.Rows.GetRowCount(DataGridViewElementStates.Visible) - 1) / iNoOfRecToSave
                If sTemp.IndexOf(".") <> -1 Then
                    Dim sTemp2 As String = sTemp.Substring(0, sTemp.IndexOf("."))
                    k = CInt(sTemp2)
                Else
                    k = CInt(sTemp)
                End If

                ' A non-zero remainder converts to True and adds the extra file.
                If (UtilDataGrid.Rows.GetRowCount(DataGridViewElementStates.Visible) - 1) Mod iNoOfRecToSave Then
                    k = k + 1
                End If
                For j = 1 To k
                    ' Parts are numbered from 1 after the base name, e.g. base1.csv, base2.csv in
                    ' the chosen folder.
                    Me.SaveFilePart(sFileName & j & sExt, iNoOfRecToSave, frm.radCSV.Checked)
                    UtilDataGrid.Refresh()
                    'Slow things down to a make a good progress attractive visual
                    Wait(200, False)
                Next

                Me.Cursor = Cursors.Default
                ' k is the number of files written.
                Info("Finished" & vbCrLf & k & " Created", False)

            Catch ex As Exception
                Me.Cursor = Cursors.Default
                ErrorMsg("Error occurred writing to disk - make sure you have" & vbCrLf & "write privileges in selected folder!")
            End Try
        End If

    End Sub


    ''' <summary>
    ''' Writes one part: the header row, then up to iRecords visible rows starting at iSplitRow,
    ''' leaving iSplitRow on the next unread row for the following call. CSV output wraps every
    ''' value in double quotes and separates with commas; text output separates with tabs.
    ''' </summary>
    Private Sub SaveFilePart(ByVal sFileName As String, ByVal iRecords As Integer, ByVal bCSV As Boolean)
        Dim sw As New System.IO.StreamWriter(sFileName)
        Dim i As Integer
        Dim iSaved As Integer = 0
        Dim sLine As String = ""
        ShowMessage("Creating " & sFileName & "...")

        For i = 0 To UtilDataGrid.ColumnCount - 1
            If bCSV = True Then
                sLine = sLine & """" & UtilDataGrid.Columns(i).HeaderText & ""","
            Else
                sLine = sLine & UtilDataGrid.Columns(i).HeaderText & vbTab
            End If
        Next
        ' Substring drops the trailing separator, which needs at least one column.
        sw.WriteLine(sLine.Substring(0, sLine.Length - 1))

        Do While iSaved < iRecords
            ' The new-entry row ends the data, so no part reads past it.
            If UtilDataGrid.Rows(iSplitRow).IsNewRow = True Then Exit Do
            If UtilDataGrid.Rows(iSplitRow).Visible = True Then
                sLine = ""
                For i = 0 To UtilDataGrid.ColumnCount - 1
                    If bCSV = True Then
                        sLine = sLine & """" & CStr(UtilDataGrid.Rows(iSplitRow).Cells(i).Value) & ""","
                    Else
                        sLine = sLine & CStr(UtilDataGrid.Rows(iSplitRow).Cells(i).Value) & vbTab
                    End If
                Next
                sw.WriteLine(sLine.Substring(0, sLine.Length - 1))
                iSaved = iSaved + 1
            End If
            If UtilDataGrid.Rows(iSaved).IsNewRow = True Then
                iSplitRow = UtilDataGrid.RowCount + 1
                Exit Do
            End If
            iSplitRow = iSplitRow + 1
            ' RowCount - 1 is the new-entry row's index, so reading stops before it.
            If iSplitRow >= UtilDataGrid.RowCount - 1 Then
                Exit Do
            End If
        Loop
        sw.Close()
        ShowMessage("")

    End Sub

    ''' <summary>
    ''' Writes every visible row except the new-entry row to the file chosen in the save dialog. The
    ''' format follows the extension: "list.Csv" gives sExt "CSV" and quoted comma-separated output,
    ''' while any other extension gives tab-separated output.
    ''' </summary>
    Private Sub btnUtilSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUtilSave.Click
        Dim i As Integer
        Dim j As Integer
        Dim sTemp As String
        Dim sExt As String
        Dim sVal As String = ""
        Dim sw As System.IO.StreamWriter = Nothing

        With oSD
            .FileName = txtUtilFileName.Text
            .Filter = sFilter
        End With
        Try
            If Not oSD.ShowDialog = Windows.Forms.DialogResult.Cancel Then
                Me.Cursor = Cursors.WaitCursor
                ' With no dot LastIndexOf gives -1, so the whole upper-cased name becomes sExt and
                ' the file is written tab-separated.
                sExt = oSD.FileName.ToUpper.Substring(oSD.FileName.LastIndexOf(".") + 1)
                sw = New System.IO.StreamWriter(oSD.FileName)

                'Save header:

                For i = 0 To UtilDataGrid.ColumnCount - 1
                    If sExt = "CSV" Then
                        sVal = sVal & """" & UtilDataGrid.Columns(i).HeaderText & ""","
                    Else
                        sVal = sVal & UtilDataGrid.Columns(i).HeaderText & vbTab
                    End If
                Next
                sw.WriteLine(sVal.Substring(0, sVal.Length - 1))

                'Now, save detail:

                For i = 0 To UtilDataGrid.RowCount - 1
                    If Not UtilDataGrid.Rows(i).IsNewRow And UtilDataGrid.Rows(i).Visible = True Then
                        sVal = ""
                        For j = 0 To UtilDataGrid.ColumnCount - 1

                            ' Empty and null cells are both written as an empty value.
                            If String.IsNullOrEmpty(UtilDataGrid.Rows(i).Cells(j).Value) Then
                                sTemp = ""
                            Else
                                sTemp = UtilDataGrid.Rows(i).Cells(j).Value.ToString
                            End If
                            If sExt = "CSV" Then
                                sVal = sVal & """" & sTemp & ""","
                            Else
                                sVal = sVal & sTemp & vbTab
                            End If
                        Next
                        sw.WriteLine(sVal.Substring(0, sVal.Length - 1))

                    End If
                Next

                sw.Close()
                Me.Cursor = Cursors.Default
                ' The open handler calls this with Nothing arguments and reads bChanged
                ' afterwards, so this flag is how it learns the save went through; a cancel or a
                ' failure leaves it set.
                bChanged = False
                Saved()
            End If
        Catch ex As Exception
            ' Whatever was written before the failure stays in the file, and bChanged stays True.
            If sw IsNot Nothing Then sw.Close()
            ErrorMsg("Error occurred writing to disk - make sure you have" & vbCrLf & "write privileges in selected folder!")
        End Try


    End Sub


    ''' <summary>
    ''' Clears the program log, after offering to save it, because FilterAdds fills LogGrid with a
    ''' line for each row it hides. It then finds the key columns and filters only when an email
    ''' column was found.
    ''' </summary>
    Private Sub btnFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFilter.Click
        Dim iRet As Integer = 0
        Dim dr As DialogResult

        If LogGrid.RowCount > 0 Then
            dr = YesNo("Program Log will be cleared!" & vbCrLf & "Save Program Log?")
            If dr = Windows.Forms.DialogResult.Yes Then
                cmdSaveLog_Click(Nothing, Nothing)
            ElseIf dr = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If
        End If
        Me.Cursor = Cursors.WaitCursor
        LogGrid.Rows.Clear()

        Try

            FindKeyColumns(UtilDataGrid)
            ' FindKeyColumns leaves giEmail at -1 when no email column is found.
            If giEmail > -1 Then
                Me.Cursor = Cursors.WaitCursor
                iRet = FilterAdds(UtilDataGrid, txtUtilRecs)
                Me.Cursor = Cursors.Default
                If iRet > 0 Then
                    bChanged = True
                    Info(iRet & " Duplicate/invalid addresses found and removed." _
                         & "See Program Log for details.", False)
                    UtilDataGrid.Refresh()

                Else
                    Info("Finished - no duplicate/invalid addresses found.", False)

                End If
                bChanged = True
            Else
                Flash("Could not find email column!")
            End If
        Catch ex As Exception

        End Try
        Me.Cursor = Cursors.Default

    End Sub

    Private Function IsValidEmail(ByVal sEmail As String) As Boolean

        Return ev.IsValidEmail(sEmail)

    End Function

    ''' <summary>
    ''' Hides rows in passes: sorts by email, hides duplicates through RemoveDupes, then blank
    ''' addresses, then those IsValidEmail rejects, then those containing a suspicious prefix. Each
    ''' pass looks only at rows still visible, so a row is counted and logged once. Returns the
    ''' number of rows hidden and puts the remaining visible count in txtRecords.
    ''' </summary>
    Private Function FilterAdds(ByRef DataGrid As DevComponents.DotNetBar.Controls.DataGridViewX, ByRef txtRecords As DevComponents.DotNetBar.TextBoxItem) As Integer
        'Remove duplicate and invalid email addresses:
        Dim iCount As Integer
        Dim i As Integer
        Dim j As Integer
        Dim iRet As Integer = 0
        Dim sWork As String
        Dim sStr As String = ""
        Dim iVis As Integer
        Dim sBuild() As String
        iRet = 0

        'Build the suspicious address array:

        Dim sKeyArray() As String = {"NULL@", "REMOVE@", "SUBSCRIBE@", "UNSUBSCRIBE@", "CANCEL@", "NEWSLETTER@"}
        ' A VB array bound is the upper index, so this holds LogGrid.ColumnCount + 1 values.
        sBuild = New String(LogGrid.ColumnCount) {}

        ' The sort must come first. RemoveDupes depends on it for the comparison with the
        ' neighbouring row.
        DataGrid.Sort(DataGrid.Columns(giEmail), System.ComponentModel.ListSortDirection.Ascending)

        iRet = RemoveDupes()

        For iCount = 0 To DataGrid.RowCount - 1
            If Not DataGrid.Rows(iCount).IsNewRow Then
                If DataGrid.Rows(iCount).Visible Then
                    'Is empty or spaces:
                    If DataGrid.Rows(iCount).Cells(giEmail).Value.ToString.IndexOf("Blank E-Mail") <> -1 Then
                        ' Spaces replace the "Blank E-Mail Row#n" label, so after the Trim below
                        ' the log shows an empty address.
                        DataGrid.Rows(iCount).Cells(giEmail).Value = Space(24)
                        For i = 0 To DataGrid.ColumnCount - 1
                            sBuild(i) = ("" & CStr(DataGrid.Rows(iCount).Cells(i).Value)).Trim

                        Next
                        ' After the loop i equals DataGrid.ColumnCount, so the message goes in the
                        ' slot just after the last data column.
                        sBuild(i) = "ERROR:  Missing/Invalid"
                        LogGrid.Rows.Add(sBuild)
                        iRet = iRet + 1

                        DataGrid.Rows(iCount).Visible = False

                    End If
                End If
            End If
        Next

        'Test for invalid email addresses:

        For iCount = 0 To DataGrid.RowCount - 1
            If Not DataGrid.Rows(iCount).IsNewRow Then

                If DataGrid.Rows(iCount).Visible Then
                    ' Runs after blanks are hidden, so only non-blank addresses reach the validity
                    ' check.
                    If Not IsValidEmail(DataGrid.Rows(iCount).Cells(giEmail).Value.ToString) Then
                        DataGrid.Rows(iCount).Visible = False
                        iRet = iRet + 1
                        WriteToErrorLog(DataGrid.Rows(iCount).Cells(giEmail).Value.ToString, DataGrid, "ERROR:  Missing/Invalid")
                    End If

                End If

            End If
        Next

        'Spammers could be deliberately sending illier to addresses not easily detected:

        For iCount = 0 To DataGrid.RowCount - 1
            If Not DataGrid.Rows(iCount).IsNewRow Then
                If DataGrid.Rows(iCount).Visible Then
                    sWork = DataGrid.Rows(iCount).Cells(giEmail).Value.ToString.ToUpper

                    For j = 0 To sKeyArray.Length - 1
                        If sWork.IndexOf(sKeyArray(j)) <> -1 Then
                            DataGrid.Rows(iCount).Visible = False
                            iRet = iRet + 1
                            WriteToErrorLog(DataGrid.Rows(iCount).Cells(giEmail).Value.ToString, DataGrid, "ERROR:  Suspicious")
                            Exit For
                        End If
                    Next
                End If
            End If
        Next

        iVis = 0
        ' Recounts the visible rows, leaving out the new-entry row, for the record box.
        For iCount = 0 To DataGrid.RowCount - 1
            If Not DataGrid.Rows(iCount).IsNewRow Then
                If DataGrid.Rows(iCount).Visible Then
                    iVis = iVis + 1
                End If
            End If
        Next
        txtRecords.Text = iVis

        Return iRet

    End Function

    ''' <summary>
    ''' Works on UtilDataGrid itself, which is the grid btnFilter_Click passes to FilterAdds, and
    ''' returns the number of rows hidden as duplicates.
    ''' </summary>
    Private Function RemoveDupes() As Integer
        'FilterAdds already sort:

        Dim iRet As Integer = 0
        Dim i As Integer
        ' Row 0 is the first base for comparison; the loop below starts at row 1.
        Dim iKept As Integer = 0 ' the last row left visible
        Dim sDupe As String

        'Check for blank emails:

        For i = 0 To UtilDataGrid.RowCount - 2
            ' Every row is looked at: an empty cell (a short line or a row added by hand) need not
            ' sort to the top as a blank text does. Each blank gets its own label with its row
            ' number, so blanks never match each other as duplicates, and FilterAdds can find
            ' them by the "Blank E-Mail" text.
            If String.IsNullOrEmpty(("" & CStr(UtilDataGrid.Rows(i).Cells(giEmail).Value)).Trim) Then
                UtilDataGrid.Rows(i).Cells(giEmail).Value = "Blank E-Mail Row#" & i
            End If
        Next


        For i = 1 To UtilDataGrid.RowCount - 2
            ' This relies on the sort by email, which puts equal addresses next to each other. The
            ' comparison ignores case but not surrounding spaces. In a run of equal addresses the
            ' first visible row stays visible and every later visible one is hidden and logged;
            ' rows already hidden (deleted by the user) are passed over.
            If UtilDataGrid.Rows(i).Visible Then
                If UtilDataGrid.Rows(iKept).Visible AndAlso CStr(UtilDataGrid.Rows(i).Cells(giEmail).Value).ToUpper = CStr(UtilDataGrid.Rows(iKept).Cells(giEmail).Value).ToUpper Then
                    UtilDataGrid.Rows(i).Visible = False
                    sDupe = UtilDataGrid.Rows(i).Cells(giEmail).Value.ToString.Trim
                    WriteToErrorLog(sDupe, UtilDataGrid, "ERROR:  Duplicate")
                    iRet = iRet + 1
                Else
                    iKept = i
                End If
            End If
        Next

        Return iRet

    End Function

    ''' <summary>
    ''' Binary search over rows 0 to RowCount - 2 in column iColNo, comparing upper-cased values, so
    ''' the caller must sort that column ascending first. Returns the index of a row whose value
    ''' equals sFind, or -1.
    ''' </summary>
    Public Function Search(ByVal sFind As String) As Integer
        Dim low As Integer = 0
        Dim high As Integer = UtilDataGrid.RowCount - 2
        Dim guess As Integer
        Dim sTemp As String

        Try
            While low <= high
                ' For low 0 and high 9 the guess is row 4; each miss halves the range.
                guess = (low + high) \ 2
                ' A null cell makes ToString throw, and the catch turns that into -1.
                sTemp = UtilDataGrid.Rows(guess).Cells(iColNo).Value.ToString.ToUpper
                If sFind = sTemp Then
                    Return guess
                ElseIf sFind < sTemp Then
                    high = guess - 1
                Else
                    low = guess + 1
                End If
            End While
        Catch
        End Try

        Return -1
    End Function


    ''' <summary>
    ''' Enter in the find box does the same as the Find menu item.
    ''' </summary>
    Private Sub txtFind_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFind.KeyDown
        If e.KeyData = Keys.Enter Then

            Dim iRow As Integer
            UtilDataGrid.Sort(UtilDataGrid.Columns(iColNo), System.ComponentModel.ListSortDirection.Ascending)
            iRow = Search(txtFind.Text.ToUpper)

            If Not iRow = -1 Then
                Do While UtilDataGrid.Rows(iRow).Visible = False
                    iRow = iRow + 1
                Loop
                UtilDataGrid.FirstDisplayedScrollingRowIndex = iRow
                UtilDataGrid.CurrentCell = UtilDataGrid.Rows(iRow).Cells(0)
                cmUtils.Close()
                txtFind.Text = ""
            Else
                Flash("Not found!")
            End If

            ' Keeps the Enter key from reaching the text box after the search.
            e.SuppressKeyPress = True
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Waits the number of seconds chosen in cboWait while keeping the window responsive through
    ''' DoEvents. The countdown is held in iCountDown, which this method sets and then only reads.
    ''' In auto mode the waiting panel stays hidden and the time is taken straight from the combo
    ''' box.
    ''' </summary>
    Private Sub DoWait()
        Dim ex As Exception
        If cboWait.SelectedIndex < 0 Then
            ' With nothing chosen, the second item is used.
            cboWait.SelectedIndex = 1
        End If

        Try
            ' A choice of 0 skips the wait entirely.
            If CInt(cboWait.SelectedItem.ToString) <> 0 Then
                If gbAuto = False Then
                    oWait.Value = CInt(cboWait.SelectedItem.ToString)
                    PanelWaiting.Visible = True
                End If
                ' Ticks come once a second, matching the seconds in cboWait.
                Timer1.Interval = 1000
                If gbAuto = False Then
                    iCountDown = CInt(oWait.Value)
                Else
                    iCountDown = CInt(cboWait.SelectedItem.ToString)
                End If

                Timer1.Enabled = True
                ' The loop ends once iCountDown has reached or passed 0: Timer1 keeps ticking while
                ' a message box is open, and this method never changes it while waiting.
                Do While iCountDown > 0
                    Application.DoEvents()
                Loop
                Timer1.Enabled = False
                If gbAuto = False Then
                    PanelWaiting.Visible = False
                End If
            End If
        Catch ex
            If gbAuto = True Then
                WriteToLog("Error occured in delay loop:  " & ex.Message)
            End If
        End Try

    End Sub

End Class
