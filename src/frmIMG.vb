' Downloads an image from a typed or pasted URL, shows its pixel size in two number inputs, and
' keeps width and height in proportion while the ratio box is ticked. Loading stores the bitmap
' and its width/height ratio, then sets a flag the resize handlers need. A second flag stops one
' handler's change from firing the other's adjustment. Cancel clears the URL before closing; OK
' leaves it.
Imports System.Net

Public Class frmIMG

    Private dHRatio As Double
    Private bLoaded As Boolean
    Private bAuto As Boolean
    Private imgNet As Image

    Private Sub txtURL_ButtonCustom2Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtURL.ButtonCustom2Click
        txtURL.Text = Clipboard.GetText
    End Sub

    Private Sub txtURL_ButtonCustomClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtURL.ButtonCustomClick
        ' With no stored address, the browser opens a default search site.
        If gsImageURL = "" Then gsImageURL = "www.bing.com"
        System.Diagnostics.Process.Start(gsImageURL)
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        txtURL.Text = ""
        Me.Close()
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Me.Close()
    End Sub

    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.Click
        'load image
        bLoaded = False
        Try
            If txtURL.Text <> "" Then
                Using wc As New WebClient()
                    ' The previous bitmap is disposed before a new download replaces it.
                    If imgNet IsNot Nothing Then imgNet.Dispose()
                    imgNet = New Bitmap(New System.IO.MemoryStream(wc.DownloadData(txtURL.Text)))
                End Using

                ' The loaded flag is still False here, so setting both sizes does not trigger
                ' ratio adjustment.
                ipWidth.Value = imgNet.Width
                ipHeight.Value = imgNet.Height

                ' For an 800x600 image this gives 1.333.
                dHRatio = ipWidth.Value / ipHeight.Value
                ipHeight.Enabled = True
                ipWidth.Enabled = True
                bLoaded = True
            Else
                frmMain.Flash("No image file selected!")
            End If

        Catch ex As Exception
            ' Any download or decoding failure ends here, leaving the loaded flag False.
            frmMain.ErrorMsg("Error reading image file!")
        End Try
    End Sub

    Private Sub ipWidth_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ipWidth.ValueChanged
        'maintain ratio
        If bAuto = False Then
            If chkRatio.Checked = True AndAlso bLoaded = True Then
                Try
                    ' Raising the flag makes the height handler skip its own adjustment.
                    bAuto = True
                    If dHRatio >= 1 Then
                        ' With ratio 1.333, a width of 400 yields a height of 300.
                        ipHeight.Value = ipWidth.Value / dHRatio
                    Else
                        ipHeight.Value = ipWidth.Value / dHRatio
                    End If
                    bAuto = False
                Catch ex As Exception
                End Try
            End If
        End If


    End Sub


    Private Sub ipHeight_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ipHeight.ValueChanged
        'maintain ratio
        If bAuto = False Then
            If chkRatio.Checked = True AndAlso bLoaded = True Then
                Try
                    bAuto = True
                    ' With ratio 1.333, a height of 300 yields a width of 400.
                    ipWidth.Value = ipHeight.Value * dHRatio
                    bAuto = False
                Catch ex As Exception
                End Try
            End If
        End If


    End Sub
End Class
