''' <summary>
''' Dialog form that closes itself when its exit button is clicked.
''' </summary>
Public Class ErrorBox

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
End Class
