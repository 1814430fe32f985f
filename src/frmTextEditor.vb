Imports System.IO
Public Class frmTextEditor
    ''' <summary>
    ''' Win32 flag values for a left button press (LEFTDOWN) and release (LEFTUP), passed to
    ''' mouse_event by Do_LMouseClick.
    ''' </summary>
    Const MOUSEEVENTF_LEFTDOWN As Integer = &H2
    Const MOUSEEVENTF_LEFTUP As Integer = &H4

    Public Declare Sub mouse_event Lib "user32.dll" (ByVal dwFlags As Integer, ByVal dx As Integer, ByVal dy As Integer, ByVal cButtons As Integer, ByVal dwExtraInfo As IntPtr)
    ''' <summary>
    ''' Text the editor shows when it loads; the caller sets it before the form is shown.
    ''' </summary>
    Public sText As String
    Public bIsNew As Boolean
    ''' <summary>
    ''' When True, the form opens read-only and every editing control is disabled.
    ''' </summary>
    Public bPreview As Boolean = False

    ''' <summary>
    ''' Set by any edit, cleared after load and after a save; FormClosing asks to save only while it
    ''' is True.
    ''' </summary>
    Dim bChanged As Boolean = False

    ''' <summary>
    ''' Answering No closes without saving and discards the edits.
    ''' </summary>
    Private Sub frmTextEditor_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If bChanged Then
            Dim DR As DialogResult = frmMain.YesNo("Save changes?")
            If DR = Windows.Forms.DialogResult.Yes Then
                btnSave_Click(Nothing, Nothing)
                ' A cancelled save dialog leaves the text unsaved, so the editor stays open.
                If bChanged Then e.Cancel = True
            ElseIf DR = Windows.Forms.DialogResult.Cancel Then
                ' Cancel keeps the editor open with its edits.
                e.Cancel = True
            End If
        End If
    End Sub
    Private Sub frmTextEditor_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Do_LMouseClick()
        Me.txtEditor.Font = frmMain.txtMessage.Font

        ' The field menu is rebuilt only when the grid has rows; each column header becomes a
        ' placeholder, so header "Name" gives "%Name%".
        If frmMain.DataGrid.RowCount <> 0 Then
            cmFields.Items.Clear()

            For I = 0 To frmMain.DataGrid.Columns.Count - 1
                cmFields.Items.Add("%" & frmMain.DataGrid.Columns(I).HeaderText & "%")
            Next
        End If

        ' Setting Text raises TextChanged, which sets bChanged, so it is cleared again: the loaded
        ' text is no change and closing it unedited asks nothing.
        Me.txtEditor.Text = sText
        bChanged = False
        ' Copy, Undo and Exit stay enabled in preview, so text can still be copied out.
        txtEditor.ReadOnly = bPreview
        If bPreview = True Then
            cboF.Enabled = False
            cboSize.Enabled = False
            btnPaste.Enabled = False
            btnCut.Enabled = False
            btnSave.Enabled = False
            btnSpell.Enabled = False
            bChanged = False
            cmFields.Enabled = False
        End If
    End Sub


#Region " Editing Pop-up Menu Stuff"
    ''' <summary>
    ''' With no move flag and zero offsets, the press and release happen wherever the pointer
    ''' already is.
    ''' </summary>
    Public Sub Do_LMouseClick()
        mouse_event(MOUSEEVENTF_LEFTDOWN, 0, 0, 0, 0)
        mouse_event(MOUSEEVENTF_LEFTUP, 0, 0, 0, 0)
    End Sub
    Private Sub btnCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy.Click
        txtEditor.Copy()
    End Sub

    Private Sub btnPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPaste.Click
        txtEditor.Paste()

    End Sub

    Private Sub btnCut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCut.Click
        txtEditor.Cut()
    End Sub

    Private Sub btnUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnDo.Click
        txtEditor.Undo()
    End Sub
#End Region

#Region "Spell Check"
    Private Sub SpellClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSpell.Click
        ' The checker works on a copy of the editor text; the DeletedWord and ReplacedWord
        ' handlers copy each change back.
        Speller.Dictionary = WordDictionary1
        Speller.Text = txtEditor.Text
        Speller.SpellCheck()
    End Sub
    Private Sub SpellChecker_DeletedWord(ByVal sender As System.Object, ByVal e As NetSpell.SpellChecker.SpellingEventArgs) Handles Speller.DeletedWord
        ' The checker's own text already lacks the word it stopped on, and only that one.
        txtEditor.Text = Speller.Text
    End Sub
    Private Sub SpellChecker_ReplacedWord(ByVal sender As System.Object, ByVal e As NetSpell.SpellChecker.ReplaceWordEventArgs) Handles Speller.ReplacedWord
        ' The checker's own text holds the replacement where it stopped, and only there.
        txtEditor.Text = Speller.Text
    End Sub
#End Region

    ''' <summary>
    ''' Both combos share this handler. If either has no selection, or the size is not a whole
    ''' number, the exception is swallowed and the font stays as it was.
    ''' </summary>
    Private Sub cboF_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboF.SelectedIndexChanged, cboSize.SelectedIndexChanged
        Try
            Dim mFont As String = cboF.SelectedItem.ToString
            Dim mFontSize As Integer = CInt(cboSize.SelectedItem.ToString)
            txtEditor.Font = New Font(mFont, mFontSize)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim sf As New Windows.Forms.SaveFileDialog

        sf.Filter = "text files (*.txt)|*.txt|All files (*.*)|*.*"

        sf.ShowDialog()

        ' The dialog result is ignored; a cancelled dialog leaves FileName empty, so nothing is
        ' written and bChanged stays True.
        If sf.FileName <> "" Then
            ' Creating the writer overwrites any existing file at that path.
            Dim mWriter As New StreamWriter(sf.FileName)
            mWriter.Write(txtEditor.Text)
            mWriter.Close()

            ' After the file is written, the text and font are also copied to the main form's
            ' message box.
            frmMain.txtMessage.Font = Me.txtEditor.Font
            frmMain.txtMessage.Text = Me.txtEditor.Text
            frmMain.lblFileName.Text = sf.FileName
            ' Clearing bChanged first means the Close below does not prompt again.
            bChanged = False
            Me.Close()
        End If
    End Sub

    Private Sub txtEditor_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEditor.TextChanged
        bChanged = True
    End Sub

    Private Sub cmFields_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles cmFields.ItemClicked
        ' The item's text is inserted at the caret and any selected text is kept; "Hi " with the
        ' caret at 3 and "%Name%" gives "Hi %Name%". Resetting Text also sets bChanged.
        txtEditor.Text() = txtEditor.Text().Insert(txtEditor.SelectionStart, e.ClickedItem.Text)
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
End Class
