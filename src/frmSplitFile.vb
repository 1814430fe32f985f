''' <summary>
''' Collects a destination folder, a base name and a records-per-file count for splitting a file,
''' with the folder defaulting to gsLastDir. OK stays disabled until the base name and folder are
''' non-blank, and closes the form only when the count parses as nonzero. Cancel sets bCancel before
''' closing.
''' </summary>
Public Class frmSplitFile
    Public bCancel As Boolean = False

    Private Sub txtFolder_ButtonCustomClick(sender As Object, e As System.EventArgs) Handles txtFolder.ButtonCustomClick
        FBD.SelectedPath = gsLastDir & "\"
        FBD.Description = "Select folder where the split files will be placed."
        If FBD.ShowDialog() <> DialogResult.OK Then Exit Sub
        If FBD.SelectedPath = "" Then Exit Sub
        txtFolder.Text = FBD.SelectedPath
    End Sub

    Private Sub frmSplitFile_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cboRecords.SelectedIndex = 2
        txtFolder.Text = gsLastDir
        txtBaseName.Focus()
    End Sub

    Private Sub cmdCancel_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancel.Click
        bCancel = True
        Close()
    End Sub

    Private Sub cmdOK_Click(sender As System.Object, e As System.EventArgs) Handles cmdOK.Click
        ' Val reads leading digits, so "500x" gives 500 and passes, while "abc" gives 0 and is
        ' rejected.
        If Val(cboRecords.Text) = 0 Then
            frmMain.ErrorMsg("Non-numeric value entered!")
            Exit Sub
        End If

        Me.Close()
    End Sub

    Private Sub txtBaseName_TextChanged(sender As Object, e As System.EventArgs) Handles txtBaseName.TextChanged
        If txtBaseName.Text.Trim = "" Then
            cmdOK.Enabled = False
        Else
            ' The folder is re-checked only when the base name changes.
            cmdOK.Enabled = txtFolder.Text.Trim <> ""
        End If
    End Sub
End Class
