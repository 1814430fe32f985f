' ButtonX2 stores the index of the first checked ipEmail item in giEmail and closes, while
' ButtonX1 closes leaving giEmail unchanged.
Imports DevComponents.DotNetBar

Public Class frmKeyCols

    Private Sub ButtonX2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX2.Click
        Dim checkedItem As CheckBoxItem
        For x As Integer = 0 To ipEmail.Items.Count - 1
            checkedItem = CType(ipEmail.Items(x), CheckBoxItem)
            If checkedItem.Checked = True Then
                ' Only the first checked item counts, and with none checked giEmail keeps its
                ' earlier value.
                giEmail = x
                Exit For
            End If
        Next

        Me.Close()
    End Sub

    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.Click
        Me.Close()
    End Sub
End Class
