''' <summary>
''' Closes the prompt three ways: the second custom button empties txtSetName first, while the first
''' custom button and a released Enter key close it, keeping whatever text was typed.
''' </summary>
Public Class frmInputBox
    Private Sub txtSetName_ButtonCustom2Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSetName.ButtonCustom2Click
        txtSetName.Text = ""
        Me.Close()
    End Sub

    Private Sub txtSetName_ButtonCustomClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSetName.ButtonCustomClick
        Me.Close()
    End Sub

    Private Sub txtSetName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSetName.KeyUp
        If e.KeyCode = Keys.Enter Then
            Me.Close()
        End If
    End Sub
End Class
