Public Class Question
    ''' <summary>
    ''' All three flags stay False if the form closes without any button being pressed.
    ''' </summary>
    Public bYes As Boolean = False
    Public bNo As Boolean = False
    Public bCancel As Boolean = False

    ''' <summary>
    ''' This handler is wired to cmdYes by its Handles clause, despite its name.
    ''' </summary>
    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdYes.Click
        bYes = True
        Me.Close()
    End Sub

    Private Sub ButtonX2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNo.Click
        bNo = True
        Me.Close()
    End Sub

    Private Sub ButtonX1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.Click
        bCancel = True
        Me.Close()
    End Sub
End Class
