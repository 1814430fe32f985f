''' <summary>
''' Friend keeps this visible only within this assembly; it checks e-mail addresses with a regular
''' expression.
''' </summary>
Friend Class RegexUtilities

    ''' <summary>
    ''' A blank, Nothing or malformed address gives False.
    ''' </summary>
    Public Function IsValidEmail(ByVal sEmail As String) As Boolean
        If sEmail Is Nothing Then Return False
        Return System.Text.RegularExpressions.Regex.IsMatch(sEmail.Trim, _
            "^[\w!#$%&'*+/=?^`{|}~-]+(\.[\w!#$%&'*+/=?^`{|}~-]+)*@([A-Za-z0-9]([A-Za-z0-9-]*[A-Za-z0-9])?\.)+[A-Za-z]{2,}$")
    End Function
End Class
