''' <summary>
''' Renames one grid column header: the caller sets DataGrid and iCol, shows the form, then reads
''' bCancel to learn whether OK applied the typed text.
''' </summary>
Public Class frmColHeader
    Public iCol As Integer
    Public bCancel As Boolean
    Public DataGrid As DevComponents.DotNetBar.Controls.DataGridViewX

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        ' iCol must index an existing column of DataGrid, or this line throws.
        DataGrid.Columns(iCol).HeaderText = txtColumn.Text
        bCancel = False
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        bCancel = True
        Me.Close()
    End Sub
End Class
