' Hosts an HTML message editor control: it loads the control with the HTML passed in through
' sHTML, offers merge fields built from the main form's grid column headers, and pushes saved
' content back to the main form. Load wires the control's Exit and Save-new menu items to this
' form. When bPreview is set, Load switches the control to preview and disables the editing
' buttons. Closing compares the control's text with the original sHTML to decide whether to prompt
' for a save, and it can cancel the close. Spell-check events rewrite the body HTML with regular
' expressions, and the toolbar buttons insert image tags, tables or raw HTML.
Imports System.ComponentModel
Imports NetSpell.SpellChecker
Public Class frmEditor
    ''' <summary>
    ''' Must be set before the form loads. Load copies it into the editor, and FormClosing compares
    ''' against it to tell whether anything was edited.
    ''' </summary>
    Public sHTML As String
    Public bIsNew As Boolean = False
    ''' <summary>
    ''' When True, Load opens the editor in preview mode, and FormClosing skips both the save prompt
    ''' and the copy back to the main form.
    ''' </summary>
    Public bPreview As Boolean = False


#Region "Form"

    Private Sub frmEditor_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            If Not bPreview Then
                ' The prompt appears only when the text differs from what was loaded and the
                ' editor has not already reported a save.
                If Not Editor.DocumentText = sHTML And Not Editor.bSaved Then
                    Dim DR As DialogResult = frmMain.YesNo("Save changes?")
                    If DR = Windows.Forms.DialogResult.Yes Then
                        Editor.SaveIt()
                        ' If SaveIt leaves bSaved False, the close is cancelled so the unsaved
                        ' text stays open in the editor.
                        If Editor.bSaved = False Then
                            e.Cancel = True
                        Else
                            frmMain.Saved()
                            frmMain.lblFileName.Text = Editor._filename
                        End If
                    ElseIf DR = Windows.Forms.DialogResult.Cancel Then
                        ' Cancel keeps the form open and returns before anything is copied to the
                        ' main form. A No answer falls through and closes without saving.
                        e.Cancel = True
                        Exit Sub
                    End If
                End If
                ' This also runs when no prompt was shown. Content saved earlier with SaveIt is
                ' still copied into the main form's view, and its Edit and Preview buttons are
                ' re-enabled.
                If Editor.bSaved Then
                    frmMain.RTB.DocumentText = Editor.DocumentText
                    frmMain.cmdEdit.Enabled = True
                    frmMain.cmdPreview.Enabled = True
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub frmEditor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        AddHandler Editor.Exit.Click, AddressOf btnExit_Click
        AddHandler Editor.SaveNew.Click, AddressOf NewSave
        Dim i As Integer
        Try
            Editor.DocumentText = sHTML
            Editor.ClearMenu()

            ' An empty label leaves the editor's own file name unchanged.
            If frmMain.lblFileName.Text <> "" Then Editor._filename = frmMain.lblFileName.Text

            ' Merge fields are offered only when the grid holds rows. Each column header becomes a
            ' token wrapped in percent signs, so a column named Name gives %Name%.
            If Not frmMain.DataGrid.RowCount = 0 Then
                For i = 0 To frmMain.DataGrid.Columns.Count - 1
                    Editor.AddMergeFld("%" & frmMain.DataGrid.Columns(i).HeaderText & "%")
                Next
            End If
            If bPreview Then
                Editor.Preview()
                btnBreak.Enabled = False
                btnHTML.Enabled = False
                btnImageLink.Enabled = False
                btnSpell.Enabled = False
                btnTable.Enabled = False
                Me.TitleText = "<b><font size='+6'><i>ez</i><font color='#B02B2C'>Mailer HTML Message Editor - Preview Mode</font></font></b>"
            End If
            Editor.Focus()

        Catch ex As Exception

        End Try

    End Sub
#End Region

#Region "Editor"


    ''' <summary>
    ''' Runs from the editor's Save-new menu item. After a successful save, it mirrors the file
    ''' name, the HTML and the document title (used as the subject) into the main form.
    ''' </summary>
    Private Sub NewSave(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Editor.SaveIt()
        If Editor.bSaved Then
            frmMain.lblFileName.Text = Editor._filename
            frmMain.RTB.DocumentText = Editor.DocumentText
            frmMain.cmdEdit.Enabled = True
            frmMain.cmdPreview.Enabled = True
            frmMain.txtSubject.Text = Editor.DocumentTitle
            frmMain.Saved()
        End If
    End Sub

#Region "SpellChecker"

    Private Sub SpellClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSpell.Click

        ' The checker works on plain body text, so the handlers below apply each reported word to
        ' the HTML instead.
        Speller.Dictionary = WordDictionary1
        Speller.Text = Editor.BodyText
        Speller.SpellCheck()
    End Sub

    Private Sub SpellChecker_DeletedWord(ByVal sender As Object, _
        ByVal e As NetSpell.SpellChecker.SpellingEventArgs) _
        Handles Speller.DeletedWord
        ' Every occurrence of the word as a whole word is removed from the body's HTML, so the
        ' markup stays and longer words that contain it are left alone.
        Editor.BodyHtml = Regex.Replace(Editor.BodyHtml, "\b" & Regex.Escape(e.Word) & "\b", "")
    End Sub

    Private Sub SpellChecker_ReplacedWord(ByVal sender As Object, ByVal e As NetSpell.SpellChecker.ReplaceWordEventArgs) Handles Speller.ReplacedWord
        ' Regex.Replace treats "$" in the replacement as a substitution marker, so each one is
        ' doubled. A replacement of "$5" becomes "$$5" and is inserted literally as "$5".
        Editor.BodyHtml = Regex.Replace(Editor.BodyHtml, "\b" & Regex.Escape(e.Word) & "\b", e.ReplacementWord.Replace("$", "$$"))
    End Sub

#End Region


    Private Sub btnImageLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImageLink.Click
        Dim frmIMG As New frmIMG
        Dim sURL As String
        Dim ImageLink As String
        Try
            frmIMG.ShowDialog()
            sURL = frmIMG.txtURL.Text
            ' A blank URL inserts nothing. The height and width text is copied as typed into the
            ' inline style.
            If sURL.Trim <> "" Then
                ImageLink = "<img style=""HEIGHT: " & frmIMG.ipHeight.Text & "px; WIDTH: " & frmIMG.ipWidth.Text & "px"""
                ImageLink = ImageLink & " src =  '" & sURL & "' alt='Image file' >"
                Editor.PasteImageURL(ImageLink)
            End If
            frmIMG.Dispose()

        Catch ex As Exception

        End Try

    End Sub

    Private Sub btnBreak_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBreak.Click
        Editor.EmbedBr()
    End Sub

    Private Sub btnTable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTable.Click
        Dim frmTable As New frmTable
        frmTable.ShowDialog()
        If frmTable.sTable <> "" Then

            ' The table markup goes in through the same paste call that is used for image tags.
            Editor.PasteImageURL(frmTable.sTable)
        End If
        frmTable.Dispose()

    End Sub

    Private Sub btnHTML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHTML.Click
        Dim htmlForm As New frmHTML
        htmlForm.sHTML = Editor.DocumentText
        htmlForm.ShowDialog()
        ' An empty result from the HTML dialog leaves the editor's content unchanged.
        If htmlForm.sHTML <> "" Then
            Editor.Html = htmlForm.sHTML
        End If
        htmlForm.Dispose()
    End Sub
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub btnAddField_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Editor.ContextMenuStrip.Show()
    End Sub

#End Region

End Class
