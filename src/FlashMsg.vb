''' <summary>
''' Briefly shows a message: callers set the public fields before display, Load applies text and
''' icon, and Activated waits using iDelay and then closes.
''' </summary>
Public Class FlashMsg
    Public sMsg As String
    Public bErr As Boolean
    Public bCaution As Boolean
    Public iDelay As Integer = 1600

    Private Sub FlashMsg_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Wait(iDelay, False)
        Me.Close()
    End Sub

    Private Sub FlashMsg_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        lblMsg.Text = sMsg
        ' bErr takes precedence over bCaution, and with neither set the designer's icon is left
        ' unchanged.
        If bErr Then
            rInfo.Image = My.Resources.alert32.ToBitmap
        ElseIf bCaution Then
            rInfo.Image = My.Resources.Warning
        End If
    End Sub
End Class
