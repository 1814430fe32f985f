' Handles the main form's settings profiles and history tools, and provides the shared modal
' message helpers. Profiles come from sdv, whose row order follows the cboSettings entries.
' Selecting an entry copies that row into the form fields. Deleting finds the row's UID by
' description, runs a DELETE over cnl and reloads through LoadSettings(0). History can be saved as
' tab-separated text or printed through Reporter, and the message helpers check gbAuto so that
' unattended runs show no dialogs.
Imports System.IO
Imports DevComponents.DotNetBar
Imports System.Data.SQLite
Partial Public Class frmMain
    Inherits DevComponents.DotNetBar.Metro.MetroForm

    ''' <summary>
    ''' Removes the profile whose description matches the combo text. The confirmation comes before
    ''' any database work, so answering anything but Yes changes nothing.
    ''' </summary>
    Private Sub btnDeleteSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteSet.Click
        Dim sSetting As String = cboSettings.Text
        Dim iUID As Integer
        Dim cmd As New SQLiteCommand
        Dim i As Integer

        If sSetting.Trim = "" Then
            Info("No setting selected!")
            Exit Sub
        End If

        If YesNo("Delete Settings:  " & cboSettings.Text) <> Windows.Forms.DialogResult.Yes Then
            Exit Sub
        End If

        ' The first row whose Description matches supplies the UID. If no row matches, iUID keeps
        ' its default of 0, and that value goes into the DELETE.
        For i = 0 To sdv.Count - 1
            If sdv.Item(i)("Description").ToString = sSetting Then
                iUID = CInt(sdv(i)("UID"))
                Exit For
            End If
        Next

        With cmd
            .Connection = cnl
            .CommandType = CommandType.Text
            .CommandText = "DELETE FROM Settings WHERE UID=" & iUID

            .ExecuteNonQuery()
        End With

        ' The flash is modal, so the list is only rebuilt by LoadSettings(0) after it closes.
        Deleted()

        LoadSettings(0)
    End Sub

    ''' <summary>
    ''' Clearing the name means a profile saved after choosing this option starts with an empty
    ''' description rather than the loaded one.
    ''' </summary>
    Private Sub radNewSettings_CheckedChanged(ByVal sender As System.Object, ByVal e As DevComponents.DotNetBar.CheckBoxChangeEventArgs) Handles radNewSettings.CheckedChanged
        If radNewSettings.Checked = True Then
            txtSetName.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Reads row i of sdv for combo index i, so both must be in the same order. An index of -1
    ''' means the selection was cleared.
    ''' </summary>
    Private Sub cboSettings_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSettings.SelectedIndexChanged
        If cboSettings.SelectedIndex = -1 Then
            Exit Sub
        End If

        txtFrom.Text = sdv.Item(cboSettings.SelectedIndex)("Email").ToString
        txtName.Text = sdv.Item(cboSettings.SelectedIndex)("Name").ToString
        txtSMTP.Text = sdv.Item(cboSettings.SelectedIndex)("SMTPHost").ToString
        txtPort.Text = sdv.Item(cboSettings.SelectedIndex)("SMTPPort").ToString
        ' A stored port of 0 is shown as an empty box, so a row with SMTPPort 0 leaves txtPort
        ' blank.
        If txtPort.Text = "0" Then
            txtPort.Text = ""
        End If
        chkSSL.Checked = sdv.Item(cboSettings.SelectedIndex)("SSL")

        ' Both radio buttons are set from the same Authenticate value, so exactly one ends up
        ' checked.
        radNone.Checked = Not CBool(sdv.Item(cboSettings.SelectedIndex)("Authenticate"))
        radPassword.Checked = sdv.Item(cboSettings.SelectedIndex)("Authenticate")

        ' Credentials are loaded only when authentication is on. Otherwise the username and
        ' password boxes keep whatever they already held.
        If radPassword.Checked = True Then
            txtUsername.Text = sdv.Item(cboSettings.SelectedIndex)("Username").ToString
            txtPassword.Text = Decrypt(sdv.Item(cboSettings.SelectedIndex)("Password").ToString)
        End If

        ' BatchSize and WaitTime are stored as list positions, so each must fall within the items
        ' of its combo.
        cboBatch.SelectedIndex = CInt(sdv.Item(cboSettings.SelectedIndex)("BatchSize"))
        cboWait.SelectedIndex = CInt(sdv.Item(cboSettings.SelectedIndex)("WaitTime"))
        chkSMTPWait.Checked = sdv.Item(cboSettings.SelectedIndex)("SMTPWait")

        txtImageURL.Text = sdv.Item(cboSettings.SelectedIndex)("ImageURL").ToString
        txtHTMLURL.Text = sdv.Item(cboSettings.SelectedIndex)("HTMLGuide").ToString

        txtSetName.Text = sdv.Item(cboSettings.SelectedIndex)("Description").ToString

    chkDelivery.Checked = sdv.Item(cboSettings.SelectedIndex)("Delivery")
    chkNonDelivery.Checked = sdv.Item(cboSettings.SelectedIndex)("NonDelivery")
    chkRead.Checked = sdv.Item(cboSettings.SelectedIndex)("Read")

    End Sub

    ''' <summary>
    ''' Keeps the global in step with every edit, including when the selection handler fills the
    ''' box.
    ''' </summary>
    Private Sub txtImageURL_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtImageURL.TextChanged
        gsImageURL = txtImageURL.Text
    End Sub

    Private Sub txtHTMLURL_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHTMLURL.TextChanged
        gsHTMLGuide = txtHTMLURL.Text
    End Sub

    ''' <summary>
    ''' Writes one line per history row with five tab-separated cells. The dialog opens in the last
    ''' used folder, or in My Documents when none is recorded.
    ''' </summary>
    Private Sub ButtonItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem2.Click
        If gsLastDir = "" Then
            oSD.InitialDirectory = gsMyDocuments
        Else
            oSD.InitialDirectory = gsLastDir
        End If

        oSD.Filter = "text files (*.txt)|*.txt|All files (*.*)|*.*"
        ' Cancelling returns before any file is created.
        If oSD.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If

        Dim sData As String
        Dim i As Integer
        Dim sw As StreamWriter

        Try
            sw = New StreamWriter(oSD.FileName)

            For i = 0 To HistoryGrid.RowCount - 1
                ' A cell whose Value is Nothing throws on ToString. Control then goes to the
                ' Catch, which closes the writer and reports the error, leaving only the lines
                ' written so far.
                sData = HistoryGrid.Rows(i).Cells(0).Value.ToString & vbTab
                sData = sData & HistoryGrid.Rows(i).Cells(1).Value.ToString & vbTab
                sData = sData & HistoryGrid.Rows(i).Cells(2).Value.ToString & vbTab
                sData = sData & HistoryGrid.Rows(i).Cells(3).Value.ToString & vbTab
                sData = sData & HistoryGrid.Rows(i).Cells(4).Value.ToString

                sw.WriteLine(sData)
            Next

            sw.Close()
            Saved()
        Catch ex As Exception
            If sw IsNot Nothing Then sw.Close()
            ErrorMsg("Error saving history!")
        End Try

    End Sub

    ''' <summary>
    ''' Sends the history grid to Reporter as a condensed printout titled History.
    ''' </summary>
    Private Sub ButtonItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem1.Click
        With New Reporter
            .DataGrid = HistoryGrid
            .ReportTitle = "History"
            .Condensed = True
            .PrintGrid = True

            .PrintReport()
        End With
    End Sub
    Public Sub ShowMessage(ByVal sMsg As String)
        lblMessage.Text = sMsg
        Wait(100, False)

    End Sub
    ''' <summary>
    ''' Unbinds and empties LogGrid, then adds a clone of each SourceGrid column plus one extra
    ''' status text column. Any exception is swallowed, so LogGrid keeps whatever columns were added
    ''' before the failure.
    ''' </summary>
    Private Sub CloneGrid(ByRef SourceGrid As DevComponents.DotNetBar.Controls.DataGridViewX)
        Dim dgCol As DataGridViewColumn
        Dim dgClone As DataGridViewColumn
        Dim i As Integer

        Try
            LogGrid.DataSource = Nothing
            LogGrid.Columns.Clear()
            LogGrid.Rows.Clear()

            For i = 0 To SourceGrid.ColumnCount - 1
                dgClone = CType(SourceGrid.Columns(i).Clone, System.Windows.Forms.DataGridViewColumn)
                LogGrid.Columns.Add(dgClone)
            Next

            dgCol = New DataGridViewTextBoxColumn
            dgCol.HeaderText = "ezMailer Status"
            LogGrid.Columns.Add(dgCol)
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Enter in the name box closes the save popup and calls the save handler directly. Setting
    ''' Handled keeps the key out of the text box.
    ''' </summary>
    Private Sub txtSetName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSetName.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            btnSaveSettings.ClosePopup()
            btnSaveSettings_Click(Nothing, Nothing)
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Turns the Question form's flags into a DialogResult. bYes is checked first, and if neither
    ''' flag is set the result is Cancel.
    ''' </summary>
    Public Function YesNo(ByVal sMessage As String) As DialogResult
        Dim qus As New Question

        qus.StartPosition = FormStartPosition.CenterParent
        qus.lblMsg.Text = sMessage
        qus.ShowDialog()

        If qus.bYes = True Then
            Return DialogResult.Yes
        ElseIf qus.bNo = True Then
            Return DialogResult.No
        Else
            Return DialogResult.Cancel
        End If
    End Function
    Public Sub Saved()
        Dim fm As New FlashMsg

        fm.rInfo.Image = My.Resources.info482

        fm.StartPosition = FormStartPosition.CenterParent
        fm.sMsg = "Saved..."
        fm.ShowDialog()
    End Sub
    Public Sub Deleted()
        Dim fm As New FlashMsg

        fm.StartPosition = FormStartPosition.CenterParent

           fm.rInfo.Image = My.Resources.info482
        fm.StartPosition = FormStartPosition.CenterParent
        fm.sMsg = "Deleted..."
        fm.ShowDialog()
    End Sub
    ''' <summary>
    ''' In automatic runs the text goes to the log instead of a box, and gbAutoError is set so later
    ''' code can detect the failure.
    ''' </summary>
    Public Sub ErrorMsg(ByVal sMessage As String)
        Dim er As New ErrorBox

        er.StartPosition = FormStartPosition.CenterParent

        er.lblMsg.Text = sMessage
        If gbAuto = False Then
            er.ShowDialog()
        Else
            WriteToLog(sMessage)
            gbAutoError = True
        End If
    End Sub

    ''' <summary>
    ''' Unlike ErrorMsg, this always shows the box, whatever gbAuto holds.
    ''' </summary>
    Public Sub ErrMsg(ByVal sMessage As String)
        Dim er As New ErrorBox

        er.StartPosition = FormStartPosition.CenterParent

        er.lblMsg.Text = sMessage
        er.ShowDialog()

    End Sub


    ''' <summary>
    ''' Shows nothing when gbAuto is set. Otherwise it displays the caller's text with the info
    ''' icon.
    ''' </summary>
    Public Sub Finished(ByVal sMsg As String)
        Dim fm As New FlashMsg

        If gbAuto Then Exit Sub

        fm.rInfo.Image = My.Resources.info482

        fm.StartPosition = FormStartPosition.CenterParent
        fm.sMsg = sMsg
        fm.StartPosition = FormStartPosition.CenterParent
        fm.ShowDialog()
    End Sub
    ''' <summary>
    ''' With bFlash the text goes to Flash, and otherwise to an Alert box. Both paths show nothing
    ''' under gbAuto.
    ''' </summary>
    Public Sub Info(ByVal sMessage As String, Optional ByVal bFlash As Boolean = False)
        Dim al As New Alert

        If gbAuto Then Exit Sub

        If bFlash = True Then
            Flash(sMessage)
        Else
            al = New Alert
            al.StartPosition = FormStartPosition.CenterParent
            al.lblMsg.Text = sMessage
            al.ShowDialog()
        End If
    End Sub
    ''' <summary>
    ''' Unlike Saved and Finished, this assigns no icon image before showing the flash.
    ''' </summary>
    Public Sub Flash(ByVal sMsg As String)
        Dim fm As New FlashMsg

        fm.StartPosition = FormStartPosition.CenterParent

        If gbAuto Then Exit Sub

        fm.sMsg = sMsg
        fm.ShowDialog()
    End Sub

End Class
