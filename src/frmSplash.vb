''' <summary>
''' Splash form whose Load sets trial-label visibility from bIsDemo, then Activated waits three
''' seconds and closes it.
''' </summary>
Public Class frmSplash

    ''' <summary>
    ''' Load has already run, so lblTrial visibility is set before the wait.
    ''' </summary>
    Private Sub frmSplash_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        ' wait 3 sec
        Wait(3000, False)

        ' close
        Me.Close()

    End Sub

    Private Sub frmSplash_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'set if demo
        lblTrial.Visible = bIsDemo
    End Sub
End Class
