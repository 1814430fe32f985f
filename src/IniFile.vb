''' <summary>
''' Reads a definition (.def) file in INI form, as cmdSaveDef_Click writes it: [Section] lines and
''' Key=Value lines.
''' </summary>
Friend Class IniFile
    Private ReadOnly oValues As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)

    Public Sub Load(ByVal sFile As String)
        Dim sSection As String = ""
        Dim iPos As Integer

        oValues.Clear()
        For Each sLine As String In IO.File.ReadAllLines(sFile)
            If sLine.Trim.StartsWith("[") AndAlso sLine.Trim.EndsWith("]") Then
                sSection = sLine.Trim.Substring(1, sLine.Trim.Length - 2)
            Else
                iPos = sLine.IndexOf("=")
                If iPos > 0 Then oValues(sSection & "]" & sLine.Substring(0, iPos).Trim) = sLine.Substring(iPos + 1)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Returns the value as written, or "" when the section or key is absent.
    ''' </summary>
    Public Function GetKeyValue(ByVal sSection As String, ByVal sKey As String) As String
        Dim sValue As String = ""
        If oValues.TryGetValue(sSection & "]" & sKey, sValue) Then Return sValue
        Return ""
    End Function
End Class
