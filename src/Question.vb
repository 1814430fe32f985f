''' <summary>
''' Records which of three buttons closed the window by setting its matching public flag, which the
''' caller reads after the window closes.
''' </summary>
Public Class Question
    Public bYes As Boolean = False
    Public bNo As Boolean = False
    Public bCancel As Boolean = False

    Private Sub cmdYes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdYes.Click
        ' The flag is set before Close, so it is already True when the caller checks it.
        bYes = True
        Me.Close()
    End Sub

    Private Sub cmdNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNo.Click
        bNo = True
        Me.Close()
    End Sub

    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.Click
        bCancel = True
        Me.Close()
    End Sub
End Class
