''' <summary>
''' Builds an HTML table from the form's row, column, width, border and colour inputs when OK is
''' clicked, pastes it into the editor form, and closes.
''' </summary>
Public Class frmTable
    Public sTable As String
    Private Sub CreateTable()
        Dim sTable As String = "<table border=1>" & vbCrLf

        For rRow As Integer = 0 To 4
            sTable = sTable & "<tr>" & vbCrLf
            For rCol As Integer = 0 To 4
                sTable = sTable & "<td> </td>" & vbCrLf
            Next
            sTable = sTable & "</tr>" & vbCrLf
        Next
        sTable = sTable & "</table>"
    End Sub

    Private Sub frmTable_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        btnColorLight.SelectedColor = Color.Black
        btnColorDark.SelectedColor = Color.Black
        ' Clears any table built by a previous OK, so a reopened form starts empty.
        sTable = ""

    End Sub

    Private Sub cmdOK_Click(sender As System.Object, e As System.EventArgs) Handles cmdOK.Click
        Dim sCellSpacing As String = " style=""border-collapse:collapse;"""
        ' Colours go through FixColor because Color.Name returns either a name such as "Black" or
        ' an ARGB hex string.
        sTable = "<table border=""" & ipBorder.Value & """ BORDERCOLORLIGHT=" & FixColor(btnColorLight.SelectedColor.Name) & " BORDERCOLORDARK=" & FixColor(btnColorDark.SelectedColor.Name) & IIf(chkSingleLine.Checked, sCellSpacing, "") & ">"
        For rRow As Integer = 0 To ipRows.Value - 1
            sTable = sTable & "<tr>" & vbCrLf
            ' Both loops are zero-based, so 3 rows and 2 columns give 6 cells.
            For rCol As Integer = 0 To ipColumns.Value - 1
                sTable = sTable & "<td WIDTH=""" & ipColWidth.Value & """>" & "</td>" & vbCrLf
            Next
            sTable = sTable & "</tr>" & vbCrLf
        Next
        sTable = sTable & "</table>"


        My.Forms.frmEditor.Editor.PasteImageURL(sTable)
        Me.Close()
    End Sub
    Public Function FixColor(sColor As String) As String
        ' A fully opaque unnamed colour's name starts with the alpha byte "ff", so "ff1a2b3c"
        ' becomes "#1a2b3c".
        If sColor.Substring(0, 2) = "ff" Then
            FixColor = "#" & sColor.Substring(2)
        Else
            FixColor = sColor
        End If
    End Function
    Private Sub cmdCancel_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub
End Class
