''' <summary>
''' Friend keeps this visible only within this assembly; it declares no members.
''' </summary>
Friend Class EmailValidator

End Class
