' An HTML editor form that keeps its text in the public sHTML field. Load copies sHTML into the
' text box RTB and the browser WB, and any edit sets bChanged. Preview renders the edited text in
' WB. Save, or closing after edits and answering Yes, writes the text back to sHTML. Answering No
' empties sHTML, and Cancel keeps the form open.
Imports DevComponents.DotNetBar
Public Class frmHTML

   Public sHTML As String
   Dim bChanged As Boolean

   Private Sub frmHTML_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
      ' Save the design
      If bChanged Then
         ' Confirm if the user saved the changes
         Dim ds As System.Windows.Forms.DialogResult = frmMain.YesNo("Save changes?")
         If ds = Windows.Forms.DialogResult.Yes Then
            ' Save changes and return user code
            sHTML = RTB.Text
         ElseIf ds = Windows.Forms.DialogResult.Cancel Then
            ' Cancel user action
            e.Cancel = True
            ' Setting e.Cancel keeps the form open with the edits and bChanged left as they are.
            Exit Sub
         Else
            ' User chose No, so set the return code to nothing
            sHTML = ""
         End If
      End If
   End Sub

   Private Sub frmHTML_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
      ' Load the fonts
      Me.cboSize.SelectedIndex = 3

      Dim i As Integer
      ' If no entry matches the current font, cboFont stays at index -1, and the font handler's
      ' empty Catch absorbs the failed lookup.
      For i = 0 To Me.cboFont.Items.Count - 1
         If Me.cboFont.Items.Item(i).ToString = Me.RTB.Font.Name Then
            Me.cboFont.SelectedIndex = i
            Exit For
         End If
      Next

      ' Set the HTML
      Me.RTB.Text = sHTML
      Me.RTB.SelectionStart = Me.RTB.Text.Length

      ' Clear the preview page
      WB.DocumentText = sHTML

      ' Assigning RTB.Text raised TextChanged, so the flag is reset here so that loading does not
      ' count as an edit.
      bChanged = False

   End Sub

   Private Sub SetSize()
      Dim a As Integer
      ' Set the toolbar at the top
      a = Me.Bar1.Height

      Try
         Me.RTB.Top = a
         Me.RTB.Width = Me.Width - 16
         ' Integer division is not used here, so an odd height such as 601 gives 300.5, which
         ' rounds to 300.
         Me.RTB.Height = Me.Height / 2

         Me.Line1.Top = a + Me.RTB.Height
         Me.Line1.Width = Me.Width - 12
         Me.Line1.ForeColor = Color.LightSteelBlue

         Me.WB.Top = Me.Line1.Top + 4
         Me.WB.Width = Me.Width - 16
         Me.WB.Height = Me.RTB.Height
      Catch ex As Exception
         LogError("ERR# 041" & vbNewLine & ex.Message)
      End Try

   End Sub

   Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
      ' Save the design
      sHTML = Me.RTB.Text
      ' Clearing the flag before Close stops FormClosing from asking again.
      bChanged = False
      ' Close the form
      Me.Close()
   End Sub


   Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
      ' Close the form
      Me.Close()
   End Sub

   Private Sub cboFont_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboFont.SelectedIndexChanged, cboSize.SelectedIndexChanged
      Try
         ' Set the font
         Me.RTB.Font = New System.Drawing.Font(Me.cboFont.Items.Item(Me.cboFont.SelectedIndex).ToString, CInt(Me.cboSize.Items.Item(Me.cboSize.SelectedIndex).ToString), FontStyle.Regular)
         Me.RTB.Refresh()
      Catch
      End Try
   End Sub

   Private Sub frmHTML_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
      Me.SetSize()
   End Sub

   Private Sub btnPreview_Click(sender As Object, e As EventArgs) Handles btnPreview.Click
      ' bChanged stays set, so a later close still prompts, and answering No there empties sHTML.
      sHTML = Me.RTB.Text
      ' Preview the changes
      WB.DocumentText = Me.RTB.Text
   End Sub

   Private Sub btnGuide_Click(sender As Object, e As EventArgs) Handles btnGuide.Click
      Try
         ' The fallback to gsImageURL is written back into gsHTMLGuide, so it persists for later
         ' clicks.
         If gsHTMLGuide.Trim = "" Then gsHTMLGuide = gsImageURL
         WB.Navigate(gsHTMLGuide)
      Catch ex As Exception
         LogError("ERR# 041" & vbNewLine & ex.Message)
      End Try
   End Sub

   Private Sub RTB_TextChanged(sender As Object, e As EventArgs) Handles RTB.TextChanged
      bChanged = True
   End Sub

End Class
